' Builds the table cells of one repeater row, which show the Supplier, MFC_DESC, DOC_NAME,
' store_stk, Loc_stock, Quantity, Free_qty and Itn_Prate fields in read-only inputs. Each cell
' builder creates its td, calls the builders for the inputs inside it, and adds them with
' whitespace literals in render order. Every input builder wires a DataBinding handler that, when
' the row is bound, reads one named field from the RepeaterItem's DataItem and writes it into the
' input's value. Some cells also bind their own title tooltip. The handlers share no state beyond
' the row's data item, except that the rate handler also reads the page's hidrateDecimal value.
Imports Microsoft.VisualBasic
Imports System
Imports System.Web.UI.WebControls
Imports System.Web.UI.HtmlControls
Imports System.Web.UI

Namespace ASP

    Partial Public Class pharmacystore_indentauthorize2_aspx
        Inherits Global.PharmacyStore_IndentAuthorization2

        ''' <summary>
        ''' Sets the tooltip of whichever table cell raises this event from the CMC_DESC field of
        ''' the row being bound.
        ''' </summary>
        Public Sub __DataBinding__control84(ByVal sender As System.Object, ByVal e As System.EventArgs)
            Dim Container As System.Web.UI.WebControls.RepeaterItem
            Dim target As System.Web.UI.HtmlControls.HtmlTableCell
            target = CType(sender, System.Web.UI.HtmlControls.HtmlTableCell)
            ' For a control inside a Repeater template, BindingContainer returns the enclosing
            ' RepeaterItem. Binding the control anywhere else makes this cast throw
            ' InvalidCastException, and the same rule holds for every handler below.
            Container = CType(target.BindingContainer, System.Web.UI.WebControls.RepeaterItem)
            ' DataItem is indexed late-bound by field name, so the bound row object must expose a
            ' default indexer for that name. A DBNull value converts to an empty string and
            ' renders an empty title.
            target.Attributes("title") = Convert.ToString(Container.DataItem("CMC_DESC"), System.Globalization.CultureInfo.CurrentCulture)
        End Sub

        ''' <summary>
        ''' Creates the read-only input that shows Supplier. Its ID repeats in every row, but
        ''' RepeaterItem is a naming container, so the rendered IDs differ per row and FindControl
        ''' on an item returns that row's copy.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControl__control87() As System.Web.UI.HtmlControls.HtmlInputText
            Dim ctrl As System.Web.UI.HtmlControls.HtmlInputText

            ctrl = New System.Web.UI.HtmlControls.HtmlInputText

            ctrl.Attributes("type") = "text"
            ctrl.ID = "txtSupplierbind"
            ctrl.Attributes("class") = "input_allocate4 supplr"
            ctrl.Attributes("style") = "width: 97%;"
            ctrl.Attributes("autofill") = "off"
            ' readonly stops editing in the browser, but unlike disabled it still lets the field
            ' post back with the form.
            ctrl.Attributes("readonly") = "readonly"

            ' The value is filled only when DataBind reaches this control. Without this handler
            ' the input would render empty.
            AddHandler ctrl.DataBinding, New System.EventHandler(AddressOf __DataBinding__control87)
            ' Returns the input without a parent. The cell builder is what adds it to the cell.
            __BuildControl__control87 = ctrl
        End Function

        Public Sub __DataBinding__control87(ByVal sender As System.Object, ByVal e As System.EventArgs)
            Dim Container As System.Web.UI.WebControls.RepeaterItem
            Dim target As System.Web.UI.HtmlControls.HtmlInputText
            target = CType(sender, System.Web.UI.HtmlControls.HtmlInputText)
            Container = CType(target.BindingContainer, System.Web.UI.WebControls.RepeaterItem)
            ' A DBNull Supplier converts to an empty string rather than throwing.
            target.Value = Convert.ToString(Container.DataItem("Supplier"), System.Globalization.CultureInfo.CurrentCulture)
        End Sub

        ''' <summary>
        ''' Creates the hidden input that carries the row's supcode alongside the visible Supplier
        ''' text, so the code posts back with the form without being displayed.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControl__control88() As System.Web.UI.HtmlControls.HtmlInputHidden
            Dim ctrl As System.Web.UI.HtmlControls.HtmlInputHidden

            ctrl = New System.Web.UI.HtmlControls.HtmlInputHidden

            ctrl.Attributes("type") = "hidden"
            ctrl.ID = "txtSupplierbindhidden"

            AddHandler ctrl.DataBinding, New System.EventHandler(AddressOf __DataBinding__control88)
            __BuildControl__control88 = ctrl
        End Function

        Public Sub __DataBinding__control88(ByVal sender As System.Object, ByVal e As System.EventArgs)
            Dim Container As System.Web.UI.WebControls.RepeaterItem
            Dim target As System.Web.UI.HtmlControls.HtmlInputHidden
            target = CType(sender, System.Web.UI.HtmlControls.HtmlInputHidden)
            Container = CType(target.BindingContainer, System.Web.UI.WebControls.RepeaterItem)
            ' Converts supcode with the current culture. A DBNull supcode gives an empty hidden
            ' value.
            target.Value = Convert.ToString(Container.DataItem("supcode"), System.Globalization.CultureInfo.CurrentCulture)
        End Sub

        ''' <summary>
        ''' Builds the Supplier cell. The order of the AddParsedSubObject calls is the render order:
        ''' whitespace, then the visible input, then whitespace, then the hidden supcode input, then
        ''' whitespace.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControl__control86() As System.Web.UI.HtmlControls.HtmlTableCell
            Dim ctrl As System.Web.UI.HtmlControls.HtmlTableCell
            ctrl = New System.Web.UI.HtmlControls.HtmlTableCell("td")
            ' Ties the cell to this page as its template control, the context it uses when
            ' resolving template-relative paths.
            ctrl.TemplateControl = Me
            ctrl.Attributes("style") = "width: 8%;"
            ctrl.ID = "tdsup"
            Dim parser As System.Web.UI.IParserAccessor
            ' AddParsedSubObject on a control appends each object to its Controls collection, as
            ' if it had been parsed from markup.
            parser = ctrl

            ' The literals only reproduce markup indentation. They add whitespace between the
            ' rendered elements and carry no data.
            parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "                                        "))

            Dim supplier As System.Web.UI.HtmlControls.HtmlInputText
            ' Each builder call creates new control instances, so every repeater row gets its own
            ' pair of inputs.
            supplier = __BuildControl__control87()
            parser.AddParsedSubObject(supplier)

            parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "                                        "))

            Dim supplierhidden As System.Web.UI.HtmlControls.HtmlInputHidden
            supplierhidden = __BuildControl__control88()
            parser.AddParsedSubObject(supplierhidden)

            parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "                                    "))

            ' The cell binds its own title to the same Supplier text the input shows, so the full
            ' text is available on hover in the narrow 8% column.
            AddHandler ctrl.DataBinding, New System.EventHandler(AddressOf __DataBinding__control86)

            __BuildControl__control86 = ctrl

        End Function

        ''' <summary>
        ''' Supplier tooltip handler for the cell. It follows the same RepeaterItem cast rule as the
        ''' input handlers.
        ''' </summary>
        Public Sub __DataBinding__control86(ByVal sender As Object, ByVal e As System.EventArgs)
            Dim Container As System.Web.UI.WebControls.RepeaterItem
            Dim target As System.Web.UI.HtmlControls.HtmlTableCell
            target = CType(sender, System.Web.UI.HtmlControls.HtmlTableCell)
            Container = CType(target.BindingContainer, System.Web.UI.WebControls.RepeaterItem)

            target.Attributes("title") = Convert.ToString(Container.DataItem("Supplier"), System.Globalization.CultureInfo.CurrentCulture)
        End Sub

        ''' <summary>
        ''' Read-only input showing MFC_DESC. At 80% width it is narrower than the other text
        ''' inputs, and it has no hidden companion.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControl__control90() As System.Web.UI.HtmlControls.HtmlInputText
            Dim ctrl As System.Web.UI.HtmlControls.HtmlInputText

            ctrl = New System.Web.UI.HtmlControls.HtmlInputText

            ctrl.Attributes("type") = "text"
            ctrl.ID = "txtManufbind"
            ctrl.Attributes("class") = "input_allocate4"
            ctrl.Attributes("style") = "width: 80%;"
            ctrl.Attributes("autofill") = "off"
            ctrl.Attributes("readonly") = "readonly"

            AddHandler ctrl.DataBinding, New System.EventHandler(AddressOf __DataBinding__control90)
            __BuildControl__control90 = ctrl
        End Function

        Public Sub __DataBinding__control90(ByVal sender As System.Object, ByVal e As System.EventArgs)
            Dim Container As System.Web.UI.WebControls.RepeaterItem
            Dim target As System.Web.UI.HtmlControls.HtmlInputText
            target = CType(sender, System.Web.UI.HtmlControls.HtmlInputText)
            Container = CType(target.BindingContainer, System.Web.UI.WebControls.RepeaterItem)
            ' A DBNull MFC_DESC renders an empty value.
            target.Value = Convert.ToString(Container.DataItem("MFC_DESC"), System.Globalization.CultureInfo.CurrentCulture)
        End Sub

        ''' <summary>
        ''' Builds the MFC_DESC cell, which holds a single input between two whitespace literals.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControl__control89() As System.Web.UI.HtmlControls.HtmlTableCell
            Dim ctrl As System.Web.UI.HtmlControls.HtmlTableCell

            ctrl = New System.Web.UI.HtmlControls.HtmlTableCell("td")
            ctrl.TemplateControl = Me
            ctrl.Attributes("style") = "width: 8%;"
            ctrl.ID = "tdmanuf"
            Dim parser As System.Web.UI.IParserAccessor
            parser = ctrl

            parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "                                        "))

            Dim manuf As System.Web.UI.HtmlControls.HtmlInputText
            manuf = __BuildControl__control90()
            parser.AddParsedSubObject(manuf)

            parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "                                    "))

            ' The cell-level handler copies MFC_DESC into the cell title as well, so the value
            ' appears both in the box and on hover.
            AddHandler ctrl.DataBinding, New System.EventHandler(AddressOf __DataBinding__control89)

            __BuildControl__control89 = ctrl
        End Function

        Public Sub __DataBinding__control89(ByVal sender As Object, ByVal e As System.EventArgs)
            Dim Container As System.Web.UI.WebControls.RepeaterItem
            Dim target As System.Web.UI.HtmlControls.HtmlTableCell
            target = CType(sender, System.Web.UI.HtmlControls.HtmlTableCell)
            Container = CType(target.BindingContainer, System.Web.UI.WebControls.RepeaterItem)

            target.Attributes("title") = Convert.ToString(Container.DataItem("MFC_DESC"), System.Globalization.CultureInfo.CurrentCulture)
        End Sub

        ''' <summary>
        ''' Read-only input showing DOC_NAME. It is paired with the hidden hiddocode input in the
        ''' same cell.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControl__control92() As System.Web.UI.HtmlControls.HtmlInputText
            Dim ctrl As System.Web.UI.HtmlControls.HtmlInputText

            ctrl = New System.Web.UI.HtmlControls.HtmlInputText

            ctrl.Attributes("type") = "text"
            ctrl.ID = "txtdocnamebind"
            ctrl.Attributes("class") = "input_allocate4"
            ctrl.Attributes("style") = "width: 97%;"
            ctrl.Attributes("autofill") = "off"
            ctrl.Attributes("readonly") = "readonly"

            AddHandler ctrl.DataBinding, New System.EventHandler(AddressOf __DataBinding__control92)
            __BuildControl__control92 = ctrl
        End Function

        Public Sub __DataBinding__control92(ByVal sender As System.Object, ByVal e As System.EventArgs)
            Dim Container As System.Web.UI.WebControls.RepeaterItem
            Dim target As System.Web.UI.HtmlControls.HtmlInputText
            target = CType(sender, System.Web.UI.HtmlControls.HtmlInputText)
            Container = CType(target.BindingContainer, System.Web.UI.WebControls.RepeaterItem)
            target.Value = Convert.ToString(Container.DataItem("DOC_NAME"), System.Globalization.CultureInfo.CurrentCulture)
        End Sub

        ''' <summary>
        ''' Hidden input that carries DO_CODE, so the code for the shown DOC_NAME posts back with
        ''' the row.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControl__control93() As System.Web.UI.HtmlControls.HtmlInputHidden
            Dim ctrl As System.Web.UI.HtmlControls.HtmlInputHidden

            ctrl = New System.Web.UI.HtmlControls.HtmlInputHidden

            ctrl.Attributes("type") = "hidden"
            ctrl.ID = "hiddocode"

            AddHandler ctrl.DataBinding, New System.EventHandler(AddressOf __DataBinding__control93)
            __BuildControl__control93 = ctrl
        End Function

        Public Sub __DataBinding__control93(ByVal sender As System.Object, ByVal e As System.EventArgs)
            Dim Container As System.Web.UI.WebControls.RepeaterItem
            Dim target As System.Web.UI.HtmlControls.HtmlInputHidden
            target = CType(sender, System.Web.UI.HtmlControls.HtmlInputHidden)
            Container = CType(target.BindingContainer, System.Web.UI.WebControls.RepeaterItem)
            ' A DBNull DO_CODE yields an empty hidden value.
            target.Value = Convert.ToString(Container.DataItem("DO_CODE"), System.Globalization.CultureInfo.CurrentCulture)
        End Sub

        ''' <summary>
        ''' Builds the DOC_NAME cell with the same layout as the Supplier cell: visible input, then
        ''' hidden code input, then a cell-level title binding.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControl__control91() As System.Web.UI.HtmlControls.HtmlTableCell
            Dim ctrl As System.Web.UI.HtmlControls.HtmlTableCell

            ctrl = New System.Web.UI.HtmlControls.HtmlTableCell("td")
            ctrl.TemplateControl = Me
            ctrl.Attributes("style") = "width: 8%;"
            ctrl.ID = "tddoc"
            Dim parser As System.Web.UI.IParserAccessor
            parser = ctrl

            parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "                                        "))

            Dim doctor As System.Web.UI.HtmlControls.HtmlInputText
            doctor = __BuildControl__control92()
            parser.AddParsedSubObject(doctor)

            parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "                                        "))

            Dim doctorhidden As System.Web.UI.HtmlControls.HtmlInputHidden
            doctorhidden = __BuildControl__control93()
            parser.AddParsedSubObject(doctorhidden)

            parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "                                    "))

            AddHandler ctrl.DataBinding, New System.EventHandler(AddressOf __DataBinding__control91)

            __BuildControl__control91 = ctrl

        End Function

        ''' <summary>
        ''' Repeats DOC_NAME in the cell title for display on hover. A DBNull value gives an empty
        ''' title.
        ''' </summary>
        Public Sub __DataBinding__control91(ByVal sender As Object, ByVal e As System.EventArgs)
            Dim Container As System.Web.UI.WebControls.RepeaterItem
            Dim target As System.Web.UI.HtmlControls.HtmlTableCell
            target = CType(sender, System.Web.UI.HtmlControls.HtmlTableCell)
            Container = CType(target.BindingContainer, System.Web.UI.WebControls.RepeaterItem)

            target.Attributes("title") = Convert.ToString(Container.DataItem("DOC_NAME"), System.Globalization.CultureInfo.CurrentCulture)
        End Sub

        ''' <summary>
        ''' Read-only, right-aligned input for store_stk.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControl__control95() As System.Web.UI.HtmlControls.HtmlInputText
            Dim ctrl As System.Web.UI.HtmlControls.HtmlInputText

            ctrl = New System.Web.UI.HtmlControls.HtmlInputText

            ctrl.Attributes("type") = "text"
            ctrl.ID = "txtstrstockbind"
            ctrl.Attributes("class") = "input_allocate4"
            ' The line break and spaces inside this style string are rendered into the attribute
            ' verbatim. CSS treats them as whitespace between declarations.
            ctrl.Attributes("style") = "width: 95%;" & vbCrLf & "                                            text-align: right;"
            ctrl.Attributes("autofill") = "off"
            ctrl.Attributes("readonly") = "readonly"

            AddHandler ctrl.DataBinding, New System.EventHandler(AddressOf __DataBinding__control95)
            __BuildControl__control95 = ctrl
        End Function

        Public Sub __DataBinding__control95(ByVal sender As System.Object, ByVal e As System.EventArgs)
            Dim Container As System.Web.UI.WebControls.RepeaterItem
            Dim target As System.Web.UI.HtmlControls.HtmlInputText
            target = CType(sender, System.Web.UI.HtmlControls.HtmlInputText)
            Container = CType(target.BindingContainer, System.Web.UI.WebControls.RepeaterItem)
            ' A DBNull store_stk shows 0 instead of an empty box. For example, DBNull becomes the
            ' Integer 0 and the text "0", while a stored 15 gives "15". Non-null values convert
            ' with the current culture, so fractional stock uses that culture's decimal separator.
            target.Value = Convert.ToString(If(Not IsDBNull(Container.DataItem("store_stk")), Container.DataItem("store_stk"), 0), System.Globalization.CultureInfo.CurrentCulture)
        End Sub

        ''' <summary>
        ''' Builds the store_stk cell. It registers no DataBinding handler, so the cell gets no
        ''' title and only its child input is bound.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControl__control94() As System.Web.UI.HtmlControls.HtmlTableCell
            Dim ctrl As System.Web.UI.HtmlControls.HtmlTableCell

            ctrl = New System.Web.UI.HtmlControls.HtmlTableCell("td")
            ctrl.TemplateControl = Me
            ctrl.Attributes("style") = "width: 5%;"
            ctrl.ID = "tdstorestk"
            Dim parser As System.Web.UI.IParserAccessor
            parser = ctrl

            parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "                                        "))

            Dim storestk As System.Web.UI.HtmlControls.HtmlInputText
            storestk = __BuildControl__control95()
            parser.AddParsedSubObject(storestk)

            parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "                                    "))

            __BuildControl__control94 = ctrl

        End Function

        ''' <summary>
        ''' Read-only input for Loc_stock, built the same way as the store_stk input.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControl__control97() As System.Web.UI.HtmlControls.HtmlInputText
            Dim ctrl As System.Web.UI.HtmlControls.HtmlInputText

            ctrl = New System.Web.UI.HtmlControls.HtmlInputText

            ctrl.Attributes("type") = "text"
            ctrl.ID = "txtlocstockbind"
            ctrl.Attributes("class") = "input_allocate4"
            ctrl.Attributes("style") = "width: 95%;" & vbCrLf & "                                            text-align: right;"
            ctrl.Attributes("autofill") = "off"
            ctrl.Attributes("readonly") = "readonly"

            AddHandler ctrl.DataBinding, New System.EventHandler(AddressOf __DataBinding__control97)
            __BuildControl__control97 = ctrl
        End Function

        Public Sub __DataBinding__control97(ByVal sender As System.Object, ByVal e As System.EventArgs)
            Dim Container As System.Web.UI.WebControls.RepeaterItem
            Dim target As System.Web.UI.HtmlControls.HtmlInputText
            target = CType(sender, System.Web.UI.HtmlControls.HtmlInputText)
            Container = CType(target.BindingContainer, System.Web.UI.WebControls.RepeaterItem)
            ' A DBNull Loc_stock becomes "0", the same default as store_stk, and any other value
            ' is converted with the current culture.
            target.Value = Convert.ToString(If(Not IsDBNull(Container.DataItem("Loc_stock")), Container.DataItem("Loc_stock"), 0), System.Globalization.CultureInfo.CurrentCulture)
        End Sub

        ''' <summary>
        ''' Loc_stock cell. It has no cell-level binding, so it has no tooltip.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControl__control96() As System.Web.UI.HtmlControls.HtmlTableCell
            Dim ctrl As System.Web.UI.HtmlControls.HtmlTableCell

            ctrl = New System.Web.UI.HtmlControls.HtmlTableCell("td")
            ctrl.TemplateControl = Me
            ctrl.Attributes("style") = "width: 5%;"
            ctrl.ID = "tdlocstock"
            Dim parser As System.Web.UI.IParserAccessor
            parser = ctrl

            parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "                                        "))

            Dim locstock As System.Web.UI.HtmlControls.HtmlInputText
            locstock = __BuildControl__control97()
            parser.AddParsedSubObject(locstock)

            parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "                                    "))

            __BuildControl__control96 = ctrl

        End Function

        ''' <summary>
        ''' Read-only, right-aligned input for Quantity.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControl__control99() As System.Web.UI.HtmlControls.HtmlInputText
            Dim ctrl As System.Web.UI.HtmlControls.HtmlInputText

            ctrl = New System.Web.UI.HtmlControls.HtmlInputText

            ctrl.Attributes("type") = "text"
            ctrl.ID = "TxtQtybind"
            ctrl.Attributes("class") = "input_allocate4"
            ctrl.Attributes("readonly") = "readonly"
            ctrl.Attributes("style") = "width: 87%; text-align: right"
            ctrl.Attributes("autofill") = "off"
            ' The handler returns numOnly's result. In the browser, a false result from an
            ' onkeypress handler cancels the key press.
            ctrl.Attributes("onkeypress") = "return numOnly(event);"

            AddHandler ctrl.DataBinding, New System.EventHandler(AddressOf __DataBinding__control99)
            __BuildControl__control99 = ctrl
        End Function

        Public Sub __DataBinding__control99(ByVal sender As System.Object, ByVal e As System.EventArgs)
            Dim Container As System.Web.UI.WebControls.RepeaterItem
            Dim target As System.Web.UI.HtmlControls.HtmlInputText
            target = CType(sender, System.Web.UI.HtmlControls.HtmlInputText)
            Container = CType(target.BindingContainer, System.Web.UI.WebControls.RepeaterItem)
            ' Quantities of zero or below display as 0, and anything else shows the original field
            ' value. For example, Quantity -3 gives Val -3 and the text "0", while Quantity 7
            ' gives "7". IIf evaluates both branches before choosing, and the shown text comes
            ' from the raw value, not from Val's Double.
            target.Value = Convert.ToString(IIf((Val(Container.DataItem("Quantity")) <= 0), 0, Container.DataItem("Quantity")), System.Globalization.CultureInfo.CurrentCulture)
        End Sub

        ''' <summary>
        ''' Quantity cell. It has no cell-level DataBinding, so it has no tooltip.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControl__control98() As System.Web.UI.HtmlControls.HtmlTableCell
            Dim ctrl As System.Web.UI.HtmlControls.HtmlTableCell

            ctrl = New System.Web.UI.HtmlControls.HtmlTableCell("td")
            ctrl.TemplateControl = Me
            ctrl.Attributes("style") = "width: 5%;"
            ctrl.ID = "tdqty"
            Dim parser As System.Web.UI.IParserAccessor
            parser = ctrl

            parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "                                        "))

            Dim qty As System.Web.UI.HtmlControls.HtmlInputText
            qty = __BuildControl__control99()
            parser.AddParsedSubObject(qty)

            parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "                                    "))

            __BuildControl__control98 = ctrl

        End Function

        ''' <summary>
        ''' Read-only Free_qty input, styled and hooked like the Quantity input.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControl__control101() As System.Web.UI.HtmlControls.HtmlInputText
            Dim ctrl As System.Web.UI.HtmlControls.HtmlInputText

            ctrl = New System.Web.UI.HtmlControls.HtmlInputText

            ctrl.Attributes("type") = "text"
            ctrl.ID = "TxtFQtybind"
            ctrl.Attributes("class") = "input_allocate4"
            ctrl.Attributes("readonly") = "readonly"
            ctrl.Attributes("style") = "width: 87%; text-align: right"
            ctrl.Attributes("autofill") = "off"
            ctrl.Attributes("onkeypress") = "return numOnly(event);"

            AddHandler ctrl.DataBinding, New System.EventHandler(AddressOf __DataBinding__control101)
            __BuildControl__control101 = ctrl
        End Function

        Public Sub __DataBinding__control101(ByVal sender As System.Object, ByVal e As System.EventArgs)
            Dim Container As System.Web.UI.WebControls.RepeaterItem
            Dim target As System.Web.UI.HtmlControls.HtmlInputText
            target = CType(sender, System.Web.UI.HtmlControls.HtmlInputText)
            Container = CType(target.BindingContainer, System.Web.UI.WebControls.RepeaterItem)
            ' Unlike Quantity, this value has no null or sign check. A DBNull Free_qty shows as an
            ' empty box, and a negative value is shown as it is.
            target.Value = Convert.ToString(Container.DataItem("Free_qty"), System.Globalization.CultureInfo.CurrentCulture)
        End Sub

        ''' <summary>
        ''' Free_qty cell. It has no binding handler of its own.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControl__control100() As System.Web.UI.HtmlControls.HtmlTableCell
            Dim ctrl As System.Web.UI.HtmlControls.HtmlTableCell

            ctrl = New System.Web.UI.HtmlControls.HtmlTableCell("td")
            ctrl.TemplateControl = Me
            ctrl.Attributes("style") = "width: 5%;"
            ctrl.ID = "tdFree"
            Dim parser As System.Web.UI.IParserAccessor
            parser = ctrl

            parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "                                        "))

            Dim Free As System.Web.UI.HtmlControls.HtmlInputText
            Free = __BuildControl__control101()
            parser.AddParsedSubObject(Free)

            parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "                                    "))

            __BuildControl__control100 = ctrl

        End Function

        ''' <summary>
        ''' Read-only Itn_Prate input, styled and hooked like the Quantity input. Its text is
        ''' formatted to a number of decimals set by the page.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControl__control103() As System.Web.UI.HtmlControls.HtmlInputText
            Dim ctrl As System.Web.UI.HtmlControls.HtmlInputText

            ctrl = New System.Web.UI.HtmlControls.HtmlInputText

            ctrl.Attributes("type") = "text"
            ctrl.ID = "txtRatebind"
            ctrl.Attributes("class") = "input_allocate4"
            ctrl.Attributes("readonly") = "readonly"
            ctrl.Attributes("style") = "width: 87%; text-align: right"
            ctrl.Attributes("autofill") = "off"
            ctrl.Attributes("onkeypress") = "return numOnly(event);"

            AddHandler ctrl.DataBinding, New System.EventHandler(AddressOf __DataBinding__control103)
            __BuildControl__control103 = ctrl
        End Function

        Public Sub __DataBinding__control103(ByVal sender As System.Object, ByVal e As System.EventArgs)
            Dim Container As System.Web.UI.WebControls.RepeaterItem
            Dim target As System.Web.UI.HtmlControls.HtmlInputText
            target = CType(sender, System.Web.UI.HtmlControls.HtmlInputText)
            Container = CType(target.BindingContainer, System.Web.UI.WebControls.RepeaterItem)
            ' A non-null Itn_Prate goes through CDbl and then FormatNumber, using the trimmed
            ' hidrateDecimal value as the digit count and TriState.False to turn off digit
            ' grouping. For example, 1234.5 with "2" gives "1234.50" under a culture that uses a
            ' point. DBNull gives the Integer 0, which shows as "0" without decimals. The trimmed
            ' text must convert to a whole number, or binding the row fails.
            target.Value = Convert.ToString(If(Not IsDBNull(Container.DataItem("Itn_Prate")), If(Not IsDBNull(Container.DataItem("Itn_Prate")), FormatNumber(CDbl(Container.DataItem("Itn_Prate")), hidrateDecimal.Value.Trim, TriState.UseDefault, TriState.UseDefault, TriState.False), ""), 0), System.Globalization.CultureInfo.CurrentCulture)
        End Sub

    End Class

End Namespace
