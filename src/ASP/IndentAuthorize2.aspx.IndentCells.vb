Namespace ASP
Partial Public Class pharmacystore_indentauthorize2_aspx
    Inherits Global.PharmacyStore_IndentAuthorization2

    ''' <summary>
    ''' Builds the first table cell of a repeater row, which carries the fixed element ID tdindnumb.
    ''' DebuggerNonUserCode makes the debugger step over this builder by default, so a breakpoint
    ''' has to go inside the DataBinding handler to inspect the bound values.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()> _
    Private Function __BuildControl__control23() As System.Web.UI.HtmlControls.HtmlTableCell
        Dim ctrl As System.Web.UI.HtmlControls.HtmlTableCell

        ' Passing "td" to the constructor makes the cell render as a td element. It also fixes the
        ' tag name, which HtmlTableCell reads when the cell renders.
        ctrl = New System.Web.UI.HtmlControls.HtmlTableCell("td")

        ' The 5% width and pointer cursor are repeated on the other short cells of the row, so a
        ' width change here should be balanced against those cells to keep the column widths
        ' consistent.
        ctrl.Attributes("style") = "width: 5%; cursor: pointer;"
        ' Within a repeater item, the item's naming container prefixes this ID, so each row's cell
        ' gets a distinct client ID even though every row uses the same server ID.
        ctrl.ID = "tdindnumb"

        ctrl.Attributes("class") = "tditem highlightTR"

        ' Children are added in the order they should render, first the bound text and then the
        ' hidden input. Reordering these Add calls changes the HTML output.
        Dim ctrl1 As System.Web.UI.DataBoundLiteralControl = Me.__BuildControl__control24

        ctrl.Controls.Add(ctrl1)

        Dim ctrl2 As System.Web.UI.HtmlControls.HtmlInputHidden = Me.__BuildControl__control25

        ctrl.Controls.Add(ctrl2)

        ' The whitespace literal only reproduces the indentation of the page markup in the
        ' rendered HTML and has no effect on binding.
        ctrl.Controls.Add(New System.Web.UI.LiteralControl(vbCrLf & "                                        "))

        ' The handler runs when DataBind reaches this cell. Control.DataBind raises the cell's own
        ' DataBinding before it binds the children, so the row attributes are set before the inner
        ' controls fill in.
        AddHandler ctrl.DataBinding, New System.EventHandler(AddressOf Me.__DataBinding__control23)

        __BuildControl__control23 = ctrl
    End Function

    ''' <summary>
    ''' Copies the row's serial number and mark onto the cell as data attributes. The same two
    ''' assignments appear in the handler of every cell in this row, so any single cell is enough to
    ''' identify its row and its mark state.
    ''' </summary>
    Public Sub __DataBinding__control23(ByVal sender As Object, ByVal e As System.EventArgs)
        Dim Container As System.Web.UI.WebControls.RepeaterItem
        Dim targetCtrl As System.Web.UI.HtmlControls.HtmlTableCell

        targetCtrl = CType(sender, System.Web.UI.HtmlControls.HtmlTableCell)
        ' The cast throws InvalidCastException if this cell is ever placed outside a Repeater item
        ' template, because BindingContainer would then be some other control type.
        Container = CType(targetCtrl.BindingContainer, System.Web.UI.WebControls.RepeaterItem)
        ' DataItem is typed Object, so the ("INC_SLNO") lookup is resolved by late binding at run
        ' time and needs Option Strict Off. A DBNull or Nothing value converts to an empty string,
        ' so the attribute is then present but empty.
        targetCtrl.Attributes("data-indno") = Convert.ToString(Container.DataItem("INC_SLNO"), System.Globalization.CultureInfo.CurrentCulture)
        targetCtrl.Attributes("data-mark") = Convert.ToString(Container.DataItem("INC_MARK"), System.Globalization.CultureInfo.CurrentCulture)
    End Sub

    ''' <summary>
    ''' Builds the literal that shows the formatted indent date inside the second cell of the row.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()> _
    Private Function __BuildControl__control27() As System.Web.UI.DataBoundLiteralControl
        Dim ctrl As System.Web.UI.DataBoundLiteralControl

        ' The arguments (2, 1) reserve two static strings and one data-bound slot. When the
        ' control renders, it writes static 0, then bound 0, then static 1, so the date appears
        ' between the two whitespace runs.
        ctrl = New System.Web.UI.DataBoundLiteralControl(2, 1)

        ' Both static strings are pure layout whitespace. Changing them alters only the spacing of
        ' the rendered HTML, not the value that is shown.
        ctrl.SetStaticString(0, vbCrLf & "                                            ")
        ctrl.SetStaticString(1, vbCrLf & "                                            " & _
                    vbCrLf & "                                            ")

        AddHandler ctrl.DataBinding, New System.EventHandler(AddressOf Me.__DataBind__control27)

        __BuildControl__control27 = ctrl
    End Function

    ''' <summary>
    ''' Fills the single bound slot of control27 with the indent date, formatted for display.
    ''' </summary>
    Public Sub __DataBind__control27(ByVal sender As Object, ByVal e As System.EventArgs)
        Dim Container As System.Web.UI.WebControls.RepeaterItem
        Dim target As System.Web.UI.DataBoundLiteralControl

        target = CType(sender, System.Web.UI.DataBoundLiteralControl)
        Container = CType(target.BindingContainer, System.Web.UI.WebControls.RepeaterItem)
        ' The IsDBNull test runs before CDate, because CDate on DBNull would throw. A null
        ' IND_DATE therefore shows an empty string, while any other value is converted to a Date
        ' and passed to GenFunction.GetDateString with the pattern dd/MM/yyyy. A new GenFunction
        ' instance is created on every row.
        target.SetDataBoundString(0, Convert.ToString(If(Not IsDBNull(Container.DataItem("IND_DATE")), CObj(New GenFunction().GetDateString(CDate(Container.DataItem("IND_DATE")), "dd/MM/yyyy")), CObj("")), System.Globalization.CultureInfo.CurrentCulture))
    End Sub

    ''' <summary>
    ''' Builds the hidden input that carries the raw IND_DATE value next to the formatted text.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()> _
    Private Function __BuildControl__control28() As System.Web.UI.HtmlControls.HtmlInputHidden
        Dim ctrl As System.Web.UI.HtmlControls.HtmlInputHidden

        ctrl = New System.Web.UI.HtmlControls.HtmlInputHidden

        ' Each repeater item's naming container prefixes this ID, so each row posts its own hidden
        ' date field under a distinct name.
        ctrl.ID = "apddocdatehidden"

        ctrl.Attributes("type") = "hidden"

        AddHandler ctrl.DataBinding, New System.EventHandler(AddressOf Me.__DataBinding__control28)

        __BuildControl__control28 = ctrl
    End Function

    ''' <summary>
    ''' Stores the unformatted date in the hidden field. This field does not go through
    ''' GetDateString, so its value can differ in format from the visible text.
    ''' </summary>
    Public Sub __DataBinding__control28(ByVal sender As Object, ByVal e As System.EventArgs)
        Dim Container As System.Web.UI.WebControls.RepeaterItem
        Dim targetCtrl As System.Web.UI.HtmlControls.HtmlInputHidden

        targetCtrl = CType(sender, System.Web.UI.HtmlControls.HtmlInputHidden)
        Container = CType(targetCtrl.BindingContainer, System.Web.UI.WebControls.RepeaterItem)
        ' Convert.ToString with CurrentCulture makes the stored text depend on the server thread's
        ' culture. A DBNull date gives an empty value here, which matches the empty visible text
        ' that control27 produces.
        targetCtrl.Value = Convert.ToString(Container.DataItem("IND_DATE"), System.Globalization.CultureInfo.CurrentCulture)
    End Sub

    ''' <summary>
    ''' Builds the second cell of the row, which holds the visible date from control27 and the
    ''' hidden raw date from control28. It uses the same style and class as the first cell but sets
    ''' no ID.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()> _
    Private Function __BuildControl__control26() As System.Web.UI.HtmlControls.HtmlTableCell
        Dim ctrl As System.Web.UI.HtmlControls.HtmlTableCell

        ctrl = New System.Web.UI.HtmlControls.HtmlTableCell("td")

        ' The pointer cursor and the highlightTR class are set on every cell, so the whole row
        ' looks clickable. The data attributes bound in the handler below give any click on the
        ' row access to the row key.
        ctrl.Attributes("style") = "width: 5%; cursor: pointer;"

        ctrl.Attributes("class") = "tditem highlightTR"

        Dim ctrl1 As System.Web.UI.DataBoundLiteralControl = Me.__BuildControl__control27

        ctrl.Controls.Add(ctrl1)

        Dim ctrl2 As System.Web.UI.HtmlControls.HtmlInputHidden = Me.__BuildControl__control28

        ctrl.Controls.Add(ctrl2)

        ctrl.Controls.Add(New System.Web.UI.LiteralControl(vbCrLf & "                                        "))

        AddHandler ctrl.DataBinding, New System.EventHandler(AddressOf Me.__DataBinding__control26)

        __BuildControl__control26 = ctrl
    End Function

    ''' <summary>
    ''' This handler is identical to the one on the first cell. It puts the same serial number and
    ''' mark on this cell, so a change to the row key must be made in every cell handler.
    ''' </summary>
    Public Sub __DataBinding__control26(ByVal sender As Object, ByVal e As System.EventArgs)
        Dim Container As System.Web.UI.WebControls.RepeaterItem
        Dim targetCtrl As System.Web.UI.HtmlControls.HtmlTableCell

        targetCtrl = CType(sender, System.Web.UI.HtmlControls.HtmlTableCell)
        Container = CType(targetCtrl.BindingContainer, System.Web.UI.WebControls.RepeaterItem)
        ' When INC_SLNO is DBNull, data-indno renders as an empty attribute, the same as on the
        ' other cells of the row.
        targetCtrl.Attributes("data-indno") = Convert.ToString(Container.DataItem("INC_SLNO"), System.Globalization.CultureInfo.CurrentCulture)
        targetCtrl.Attributes("data-mark") = Convert.ToString(Container.DataItem("INC_MARK"), System.Globalization.CultureInfo.CurrentCulture)
    End Sub

    ''' <summary>
    ''' Builds a read-only text box that shows the description text in the third cell.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()> _
    Private Function __BuildControl__control30() As System.Web.UI.HtmlControls.HtmlInputText
        Dim ctrl As System.Web.UI.HtmlControls.HtmlInputText

        ctrl = New System.Web.UI.HtmlControls.HtmlInputText

        ctrl.ID = "oucodetxt"

        ctrl.Attributes("class") = "input_allocate4"

        ctrl.Attributes("type") = "text"

        ' The readonly attribute stops the user from editing the box in the browser, but the
        ' browser still submits its value on postback.
        ctrl.Attributes("readonly") = "readonly"

        ctrl.Attributes("style") = "cursor: pointer;"

        AddHandler ctrl.DataBinding, New System.EventHandler(AddressOf Me.__DataBinding__control30)

        __BuildControl__control30 = ctrl
    End Function

    ''' <summary>
    ''' Fills the text box from OUC_DESC, so users see the description while the matching OU_CODE
    ''' sits in the hidden field built next.
    ''' </summary>
    Public Sub __DataBinding__control30(ByVal sender As Object, ByVal e As System.EventArgs)
        Dim Container As System.Web.UI.WebControls.RepeaterItem
        Dim targetCtrl As System.Web.UI.HtmlControls.HtmlInputText

        targetCtrl = CType(sender, System.Web.UI.HtmlControls.HtmlInputText)
        Container = CType(targetCtrl.BindingContainer, System.Web.UI.WebControls.RepeaterItem)
        ' Setting Value writes the value attribute of the input. A DBNull description gives an
        ' empty box rather than an error.
        targetCtrl.Value = Convert.ToString(Container.DataItem("OUC_DESC"), System.Globalization.CultureInfo.CurrentCulture)
    End Sub

    ''' <summary>
    ''' Builds the hidden input that pairs the code with the description shown beside it.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()> _
    Private Function __BuildControl__control31() As System.Web.UI.HtmlControls.HtmlInputHidden
        Dim ctrl As System.Web.UI.HtmlControls.HtmlInputHidden

        ctrl = New System.Web.UI.HtmlControls.HtmlInputHidden

        ctrl.ID = "oucodehidden"

        ctrl.Attributes("type") = "hidden"

        AddHandler ctrl.DataBinding, New System.EventHandler(AddressOf Me.__DataBinding__control31)

        __BuildControl__control31 = ctrl
    End Function

    ''' <summary>
    ''' Stores OU_CODE so the code for the row travels with the description on postback.
    ''' </summary>
    Public Sub __DataBinding__control31(ByVal sender As Object, ByVal e As System.EventArgs)
        Dim Container As System.Web.UI.WebControls.RepeaterItem
        Dim targetCtrl As System.Web.UI.HtmlControls.HtmlInputHidden

        targetCtrl = CType(sender, System.Web.UI.HtmlControls.HtmlInputHidden)
        Container = CType(targetCtrl.BindingContainer, System.Web.UI.WebControls.RepeaterItem)
        ' OU_CODE goes through the same Convert.ToString path, so a numeric code is formatted with
        ' the current culture's rules.
        targetCtrl.Value = Convert.ToString(Container.DataItem("OU_CODE"), System.Globalization.CultureInfo.CurrentCulture)
    End Sub

    ''' <summary>
    ''' Builds the third cell, which is wider at 15% and left-aligned. It holds the read-only
    ''' description box followed by the hidden code field.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()> _
    Private Function __BuildControl__control29() As System.Web.UI.HtmlControls.HtmlTableCell
        Dim ctrl As System.Web.UI.HtmlControls.HtmlTableCell

        ctrl = New System.Web.UI.HtmlControls.HtmlTableCell("td")

        ' The 15% width here and the 5% widths on the other cells set the relative column sizes of
        ' the table.
        ctrl.Attributes("style") = "width: 15%; cursor: pointer; text-align: left;"

        ctrl.Attributes("class") = "tditem highlightTR"

        ' Whitespace literals are placed before, between and after the two inputs to reproduce the
        ' markup layout. They add text nodes but carry no data.
        ctrl.Controls.Add(New System.Web.UI.LiteralControl(vbCrLf & "                                            "))

        Dim ctrl1 As System.Web.UI.HtmlControls.HtmlInputText = Me.__BuildControl__control30

        ctrl.Controls.Add(ctrl1)

        ctrl.Controls.Add(New System.Web.UI.LiteralControl(vbCrLf & "                                            "))

        Dim ctrl2 As System.Web.UI.HtmlControls.HtmlInputHidden = Me.__BuildControl__control31

        ctrl.Controls.Add(ctrl2)

        ctrl.Controls.Add(New System.Web.UI.LiteralControl(vbCrLf & "                                        "))

        AddHandler ctrl.DataBinding, New System.EventHandler(AddressOf Me.__DataBinding__control29)

        __BuildControl__control29 = ctrl
    End Function

    ''' <summary>
    ''' Sets the shared row attributes on the third cell, so clicking this cell identifies the row
    ''' the same way clicking the first two cells does.
    ''' </summary>
    Public Sub __DataBinding__control29(ByVal sender As Object, ByVal e As System.EventArgs)
        Dim Container As System.Web.UI.WebControls.RepeaterItem
        Dim targetCtrl As System.Web.UI.HtmlControls.HtmlTableCell

        targetCtrl = CType(sender, System.Web.UI.HtmlControls.HtmlTableCell)
        Container = CType(targetCtrl.BindingContainer, System.Web.UI.WebControls.RepeaterItem)
        targetCtrl.Attributes("data-indno") = Convert.ToString(Container.DataItem("INC_SLNO"), System.Globalization.CultureInfo.CurrentCulture)
        targetCtrl.Attributes("data-mark") = Convert.ToString(Container.DataItem("INC_MARK"), System.Globalization.CultureInfo.CurrentCulture)
    End Sub

    ''' <summary>
    ''' Builds the literal that shows the order-for-day value in the right-aligned fourth cell.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()> _
    Private Function __BuildControl__control33() As System.Web.UI.DataBoundLiteralControl
        Dim ctrl As System.Web.UI.DataBoundLiteralControl

        ' As in control27, (2, 1) means two whitespace strings surround a single bound value when
        ' the control renders.
        ctrl = New System.Web.UI.DataBoundLiteralControl(2, 1)

        ctrl.SetStaticString(0, vbCrLf & "                                            ")
        ctrl.SetStaticString(1, vbCrLf & "                                        ")

        AddHandler ctrl.DataBinding, New System.EventHandler(AddressOf Me.__DataBind__control33)

        __BuildControl__control33 = ctrl
    End Function

    Public Sub __DataBind__control33(ByVal sender As Object, ByVal e As System.EventArgs)
        Dim Container As System.Web.UI.WebControls.RepeaterItem
        Dim target As System.Web.UI.DataBoundLiteralControl

        target = CType(sender, System.Web.UI.DataBoundLiteralControl)
        Container = CType(target.BindingContainer, System.Web.UI.WebControls.RepeaterItem)
        ' The value is written as text with the current culture's format, so a decimal quantity
        ' follows that culture's separators. DBNull shows as an empty cell.
        target.SetDataBoundString(0, Convert.ToString(Container.DataItem("INN_ORDERFORDAY"), System.Globalization.CultureInfo.CurrentCulture))
    End Sub

    ''' <summary>
    ''' Builds the fourth cell. It contains only the order-for-day literal and no hidden input, so
    ''' this value is not posted back.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()> _
    Private Function __BuildControl__control32() As System.Web.UI.HtmlControls.HtmlTableCell
        Dim ctrl As System.Web.UI.HtmlControls.HtmlTableCell

        ctrl = New System.Web.UI.HtmlControls.HtmlTableCell("td")

        ' Right alignment lines up the numeric values in the column. The other cells in this row
        ' use left or default alignment.
        ctrl.Attributes("style") = "width: 5%; cursor: pointer; text-align: right;"

        ctrl.Attributes("class") = "tditem highlightTR"

        Dim ctrl1 As System.Web.UI.DataBoundLiteralControl = Me.__BuildControl__control33

        ctrl.Controls.Add(ctrl1)

        AddHandler ctrl.DataBinding, New System.EventHandler(AddressOf Me.__DataBinding__control32)

        __BuildControl__control32 = ctrl
    End Function

    Public Sub __DataBinding__control32(ByVal sender As Object, ByVal e As System.EventArgs)
        Dim Container As System.Web.UI.WebControls.RepeaterItem
        Dim targetCtrl As System.Web.UI.HtmlControls.HtmlTableCell

        targetCtrl = CType(sender, System.Web.UI.HtmlControls.HtmlTableCell)
        Container = CType(targetCtrl.BindingContainer, System.Web.UI.WebControls.RepeaterItem)
        targetCtrl.Attributes("data-indno") = Convert.ToString(Container.DataItem("INC_SLNO"), System.Globalization.CultureInfo.CurrentCulture)
        targetCtrl.Attributes("data-mark") = Convert.ToString(Container.DataItem("INC_MARK"), System.Globalization.CultureInfo.CurrentCulture)
    End Sub

    ''' <summary>
    ''' Builds the literal that shows the mark as a Yes or No word in the fifth cell.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()> _
    Private Function __BuildControl__control35() As System.Web.UI.DataBoundLiteralControl
        Dim ctrl As System.Web.UI.DataBoundLiteralControl

        ctrl = New System.Web.UI.DataBoundLiteralControl(2, 1)

        ctrl.SetStaticString(0, vbCrLf & "                                            ")
        ctrl.SetStaticString(1, vbCrLf & "                                            ")

        AddHandler ctrl.DataBinding, New System.EventHandler(AddressOf Me.__DataBind__control35)

        __BuildControl__control35 = ctrl
    End Function

    ''' <summary>
    ''' Turns the stored mark code into a display word. The raw code itself is kept in the hidden
    ''' field from control36.
    ''' </summary>
    Public Sub __DataBind__control35(ByVal sender As Object, ByVal e As System.EventArgs)
        Dim Container As System.Web.UI.WebControls.RepeaterItem
        Dim target As System.Web.UI.DataBoundLiteralControl

        target = CType(sender, System.Web.UI.DataBoundLiteralControl)
        Container = CType(target.BindingContainer, System.Web.UI.WebControls.RepeaterItem)
        ' Only an INC_MARK equal to "Y" renders "Yes"; any other value, such as "N", renders "No".
        ' The comparison is late-bound on an Object value, so its exact behaviour follows the
        ' project's Option Compare setting.
        target.SetDataBoundString(0, Convert.ToString(If(Container.DataItem("INC_MARK") = "Y", "Yes", "No"), System.Globalization.CultureInfo.CurrentCulture))
    End Sub

    ''' <summary>
    ''' Builds the hidden field that keeps the raw mark code alongside the Yes or No text.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()> _
    Private Function __BuildControl__control36() As System.Web.UI.HtmlControls.HtmlInputHidden
        Dim ctrl As System.Web.UI.HtmlControls.HtmlInputHidden

        ctrl = New System.Web.UI.HtmlControls.HtmlInputHidden

        ctrl.Attributes("type") = "hidden"

        ctrl.ID = "hdnmark"

        AddHandler ctrl.DataBinding, New System.EventHandler(AddressOf Me.__DataBinding__control36)

        __BuildControl__control36 = ctrl
    End Function

    ''' <summary>
    ''' Copies INC_MARK unchanged. This value and the data-mark attribute on each cell hold the same
    ''' code, while the visible text shows only the derived Yes or No.
    ''' </summary>
    Public Sub __DataBinding__control36(ByVal sender As Object, ByVal e As System.EventArgs)
        Dim Container As System.Web.UI.WebControls.RepeaterItem
        Dim targetCtrl As System.Web.UI.HtmlControls.HtmlInputHidden

        targetCtrl = CType(sender, System.Web.UI.HtmlControls.HtmlInputHidden)
        Container = CType(targetCtrl.BindingContainer, System.Web.UI.WebControls.RepeaterItem)
        ' A DBNull mark gives an empty value here, while control35 shows No for any value other
        ' than "Y".
        targetCtrl.Value = Convert.ToString(Container.DataItem("INC_MARK"), System.Globalization.CultureInfo.CurrentCulture)
    End Sub

    ''' <summary>
    ''' Builds the fifth cell, which contains the Yes or No text and then the hidden mark, in that
    ''' order.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()> _
    Private Function __BuildControl__control34() As System.Web.UI.HtmlControls.HtmlTableCell
        Dim ctrl As System.Web.UI.HtmlControls.HtmlTableCell

        ctrl = New System.Web.UI.HtmlControls.HtmlTableCell("td")

        ctrl.Attributes("style") = "width: 5%; cursor: pointer; text-align: left;"

        ctrl.Attributes("class") = "tditem highlightTR"

        ' The order of adding the literal and the hidden input sets the render order: visible text
        ' first, hidden value second.
        Dim ctrl1 As System.Web.UI.DataBoundLiteralControl = Me.__BuildControl__control35

        ctrl.Controls.Add(ctrl1)

        Dim ctrl2 As System.Web.UI.HtmlControls.HtmlInputHidden = Me.__BuildControl__control36

        ctrl.Controls.Add(ctrl2)

        ctrl.Controls.Add(New System.Web.UI.LiteralControl(vbCrLf & "                                        "))

        AddHandler ctrl.DataBinding, New System.EventHandler(AddressOf Me.__DataBinding__control34)

        __BuildControl__control34 = ctrl
    End Function

    ''' <summary>
    ''' Repeats the row-key attributes for the fifth cell, so every clickable cell in the row
    ''' exposes the same data-indno and data-mark.
    ''' </summary>
    Public Sub __DataBinding__control34(ByVal sender As Object, ByVal e As System.EventArgs)
        Dim Container As System.Web.UI.WebControls.RepeaterItem
        Dim targetCtrl As System.Web.UI.HtmlControls.HtmlTableCell

        targetCtrl = CType(sender, System.Web.UI.HtmlControls.HtmlTableCell)
        Container = CType(targetCtrl.BindingContainer, System.Web.UI.WebControls.RepeaterItem)
        targetCtrl.Attributes("data-indno") = Convert.ToString(Container.DataItem("INC_SLNO"), System.Globalization.CultureInfo.CurrentCulture)
        targetCtrl.Attributes("data-mark") = Convert.ToString(Container.DataItem("INC_MARK"), System.Globalization.CultureInfo.CurrentCulture)
    End Sub

    ''' <summary>
    ''' Builds the literal that shows the Username column in the sixth cell.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()> _
    Private Function __BuildControl__control38() As System.Web.UI.DataBoundLiteralControl
        Dim ctrl As System.Web.UI.DataBoundLiteralControl

        ctrl = New System.Web.UI.DataBoundLiteralControl(2, 1)

        ctrl.SetStaticString(0, vbCrLf & "                                            ")
        ctrl.SetStaticString(1, vbCrLf & "                                        ")

        AddHandler ctrl.DataBinding, New System.EventHandler(AddressOf Me.__DataBind__control38)

        __BuildControl__control38 = ctrl
    End Function

    ''' <summary>
    ''' Reads the Username field by name. The DataItem key must match the column name that the
    ''' repeater's data source provides for each row.
    ''' </summary>
    Public Sub __DataBind__control38(ByVal sender As Object, ByVal e As System.EventArgs)
        Dim Container As System.Web.UI.WebControls.RepeaterItem
        Dim target As System.Web.UI.DataBoundLiteralControl

        target = CType(sender, System.Web.UI.DataBoundLiteralControl)
        Container = CType(target.BindingContainer, System.Web.UI.WebControls.RepeaterItem)
        ' No formatting is applied beyond Convert.ToString, and a DBNull user name shows as an
        ' empty cell.
        target.SetDataBoundString(0, Convert.ToString(Container.DataItem("Username"), System.Globalization.CultureInfo.CurrentCulture))
    End Sub

    ''' <summary>
    ''' Builds the sixth cell, a left-aligned container for the user name literal.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()> _
    Private Function __BuildControl__control37() As System.Web.UI.HtmlControls.HtmlTableCell
        Dim ctrl As System.Web.UI.HtmlControls.HtmlTableCell

        ctrl = New System.Web.UI.HtmlControls.HtmlTableCell("td")

        ctrl.Attributes("style") = "width: 5%; cursor: pointer; text-align: left;"

        ctrl.Attributes("class") = "tditem highlightTR"

        Dim ctrl1 As System.Web.UI.DataBoundLiteralControl = Me.__BuildControl__control38

        ctrl.Controls.Add(ctrl1)

        AddHandler ctrl.DataBinding, New System.EventHandler(AddressOf Me.__DataBinding__control37)

        __BuildControl__control37 = ctrl
    End Function

    Public Sub __DataBinding__control37(ByVal sender As Object, ByVal e As System.EventArgs)
        Dim Container As System.Web.UI.WebControls.RepeaterItem
        Dim targetCtrl As System.Web.UI.HtmlControls.HtmlTableCell

        targetCtrl = CType(sender, System.Web.UI.HtmlControls.HtmlTableCell)
        Container = CType(targetCtrl.BindingContainer, System.Web.UI.WebControls.RepeaterItem)
        targetCtrl.Attributes("data-indno") = Convert.ToString(Container.DataItem("INC_SLNO"), System.Globalization.CultureInfo.CurrentCulture)
        targetCtrl.Attributes("data-mark") = Convert.ToString(Container.DataItem("INC_MARK"), System.Globalization.CultureInfo.CurrentCulture)
    End Sub

    ''' <summary>
    ''' Builds the literal that shows the meditype value in the seventh cell.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()> _
    Private Function __BuildControl__control40() As System.Web.UI.DataBoundLiteralControl
        Dim ctrl As System.Web.UI.DataBoundLiteralControl

        ctrl = New System.Web.UI.DataBoundLiteralControl(2, 1)

        ctrl.SetStaticString(0, vbCrLf & "                                            ")
        ctrl.SetStaticString(1, vbCrLf & "                                        ")

        AddHandler ctrl.DataBinding, New System.EventHandler(AddressOf Me.__DataBind__control40)

        __BuildControl__control40 = ctrl
    End Function

    ''' <summary>
    ''' Fills the seventh cell's text with the meditype column of the current row.
    ''' </summary>
    Public Sub __DataBind__control40(ByVal sender As Object, ByVal e As System.EventArgs)
        Dim Container As System.Web.UI.WebControls.RepeaterItem
        Dim target As System.Web.UI.DataBoundLiteralControl

        target = CType(sender, System.Web.UI.DataBoundLiteralControl)
        Container = CType(target.BindingContainer, System.Web.UI.WebControls.RepeaterItem)
        ' The key is written in lowercase here, while most other keys in this file are uppercase.
        ' The lookup goes through the DataItem's own indexer at run time, so this key must match
        ' whatever that indexer accepts.
        target.SetDataBoundString(0, Convert.ToString(Container.DataItem("meditype"), System.Globalization.CultureInfo.CurrentCulture))
    End Sub

    ''' <summary>
    ''' Builds the seventh cell, a left-aligned container for the meditype literal.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()> _
    Private Function __BuildControl__control39() As System.Web.UI.HtmlControls.HtmlTableCell
        Dim ctrl As System.Web.UI.HtmlControls.HtmlTableCell

        ctrl = New System.Web.UI.HtmlControls.HtmlTableCell("td")

        ctrl.Attributes("style") = "width: 5%; cursor: pointer; text-align: left;"

        ctrl.Attributes("class") = "tditem highlightTR"

        Dim ctrl1 As System.Web.UI.DataBoundLiteralControl = Me.__BuildControl__control40

        ctrl.Controls.Add(ctrl1)

        AddHandler ctrl.DataBinding, New System.EventHandler(AddressOf Me.__DataBinding__control39)

        __BuildControl__control39 = ctrl
    End Function

    ''' <summary>
    ''' Gives the seventh cell the same data-indno and data-mark as every other cell, which keeps
    ''' the row key consistent across all the cells in the row.
    ''' </summary>
    Public Sub __DataBinding__control39(ByVal sender As Object, ByVal e As System.EventArgs)
        Dim Container As System.Web.UI.WebControls.RepeaterItem
        Dim targetCtrl As System.Web.UI.HtmlControls.HtmlTableCell

        targetCtrl = CType(sender, System.Web.UI.HtmlControls.HtmlTableCell)
        Container = CType(targetCtrl.BindingContainer, System.Web.UI.WebControls.RepeaterItem)
        targetCtrl.Attributes("data-indno") = Convert.ToString(Container.DataItem("INC_SLNO"), System.Globalization.CultureInfo.CurrentCulture)
        targetCtrl.Attributes("data-mark") = Convert.ToString(Container.DataItem("INC_MARK"), System.Globalization.CultureInfo.CurrentCulture)
    End Sub

    ''' <summary>
    ''' Builds another two-static, one-bound literal and attaches __DataBind__control42 to fill its
    ''' bound slot.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()> _
    Private Function __BuildControl__control42() As System.Web.UI.DataBoundLiteralControl
        Dim ctrl As System.Web.UI.DataBoundLiteralControl

        ' The same pattern applies here: the bound value renders between a deeper-indented
        ' whitespace run and a shallower one.
        ctrl = New System.Web.UI.DataBoundLiteralControl(2, 1)

        ctrl.SetStaticString(0, vbCrLf & "                                            ")
        ' This trailing whitespace closes the literal's layout, so it renders before the enclosing
        ' cell's closing tag.
        ctrl.SetStaticString(1, vbCrLf & "                                        ")

        AddHandler ctrl.DataBinding, New System.EventHandler(AddressOf Me.__DataBind__control42)

        __BuildControl__control42 = ctrl
    End Function

End Class
End Namespace
