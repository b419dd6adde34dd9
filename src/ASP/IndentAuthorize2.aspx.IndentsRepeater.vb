Namespace ASP
Partial Public Class pharmacystore_indentauthorize2_aspx
    Inherits Global.PharmacyStore_IndentAuthorization2

    ''' <summary>
    ''' Runs when this literal's DataBinding fires, once per repeater row. It reaches the row's data
    ''' item through the RepeaterItem that is the literal's binding container, then fills the
    ''' literal's only bound slot. An INC_REREQUEST of "Y" gives "Yes". Any other value, such as
    ''' "N", leaves the slot as an empty string, so the cell shows nothing rather than a negative
    ''' word.
    ''' </summary>
    Public Sub __DataBind__control42(ByVal sender As Object, ByVal e As System.EventArgs)
        Dim Container As System.Web.UI.WebControls.RepeaterItem
        Dim target As System.Web.UI.DataBoundLiteralControl = CType(sender, System.Web.UI.DataBoundLiteralControl)
        Container = CType(target.BindingContainer, System.Web.UI.WebControls.RepeaterItem)
        target.SetDataBoundString(0, System.Convert.ToString(If((Container.DataItem("INC_REREQUEST") = "Y"), "Yes", ""), System.Globalization.CultureInfo.CurrentCulture))
    End Sub

    ''' <summary>
    ''' Builds the INC_REREQUEST cell, a td whose only child is the literal from
    ''' __BuildControl__control42, so the "Yes" text renders inside it. The DataBinding handler is
    ''' attached here because the cell's row attributes can only be filled once a data item exists.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Function __BuildControl__control41() As System.Web.UI.HtmlControls.HtmlTableCell
        Dim __ctrl As System.Web.UI.HtmlControls.HtmlTableCell

        __ctrl = New System.Web.UI.HtmlControls.HtmlTableCell("td")
        __ctrl.Attributes.Add("style", "width: 5%; cursor: pointer; text-align: left;")
        __ctrl.Attributes.Add("class", "tditem highlightTR")

        Dim __ctrl1 As System.Web.UI.DataBoundLiteralControl = Me.__BuildControl__control42()
        Dim __parser As System.Web.UI.IParserAccessor = __ctrl
        __parser.AddParsedSubObject(__ctrl1)

        AddHandler __ctrl.DataBinding, AddressOf Me.__DataBinding__control41

        __BuildControl__control41 = __ctrl
    End Function

    ''' <summary>
    ''' Copies the row's INC_SLNO and INC_MARK onto the cell as data-indno and data-mark, so both
    ''' values travel with the rendered cell. Convert.ToString turns a DBNull value into an empty
    ''' string, so a missing value gives an empty attribute rather than an error.
    ''' </summary>
    Public Sub __DataBinding__control41(ByVal sender As Object, ByVal e As System.EventArgs)
        Dim Container As System.Web.UI.WebControls.RepeaterItem
        Dim target As System.Web.UI.HtmlControls.HtmlTableCell = CType(sender, System.Web.UI.HtmlControls.HtmlTableCell)
        Container = CType(target.BindingContainer, System.Web.UI.WebControls.RepeaterItem)
        target.Attributes("data-indno") = System.Convert.ToString(Container.DataItem("INC_SLNO"), System.Globalization.CultureInfo.CurrentCulture)
        target.Attributes("data-mark") = System.Convert.ToString(Container.DataItem("INC_MARK"), System.Globalization.CultureInfo.CurrentCulture)
    End Sub

    ''' <summary>
    ''' The literal is created with two static strings and one bound slot. It renders static 0, then
    ''' bound 0, then static 1, which wraps the remark in a span with class RemarkDesc. The line
    ''' breaks and spaces inside the static strings only keep the markup's layout.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Function __BuildControl__control44() As System.Web.UI.DataBoundLiteralControl
        Dim __ctrl As System.Web.UI.DataBoundLiteralControl

        __ctrl = New System.Web.UI.DataBoundLiteralControl(2, 1)
        __ctrl.SetStaticString(0, vbCrLf & "                                             <span class=""RemarkDesc"">" & vbCrLf & "                                                ")
        __ctrl.SetStaticString(1, " " & vbCrLf & "                                                </span>   " & vbCrLf & "                                        ")
        AddHandler __ctrl.DataBinding, AddressOf Me.__DataBind__control44

        __BuildControl__control44 = __ctrl
    End Function

    ''' <summary>
    ''' Fills the span's slot with INC_REMARK, HTML-encoded so that characters such as &lt; or &amp;
    ''' in a remark show as text instead of being read as markup. A DBNull remark gives an empty
    ''' span.
    ''' </summary>
    Public Sub __DataBind__control44(ByVal sender As Object, ByVal e As System.EventArgs)
        Dim Container As System.Web.UI.WebControls.RepeaterItem
        Dim target As System.Web.UI.DataBoundLiteralControl = CType(sender, System.Web.UI.DataBoundLiteralControl)
        Container = CType(target.BindingContainer, System.Web.UI.WebControls.RepeaterItem)
        target.SetDataBoundString(0, System.Web.HttpUtility.HtmlEncode(System.Convert.ToString(Container.DataItem("INC_REMARK"), System.Globalization.CultureInfo.CurrentCulture)))
    End Sub

    ''' <summary>
    ''' Builds the remark cell with the same style and class as the INC_REREQUEST cell. It holds the
    ''' span literal from __BuildControl__control44 and gets its attributes when the row is bound.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Function __BuildControl__control43() As System.Web.UI.HtmlControls.HtmlTableCell
        Dim __ctrl As System.Web.UI.HtmlControls.HtmlTableCell

        __ctrl = New System.Web.UI.HtmlControls.HtmlTableCell("td")
        __ctrl.Attributes.Add("style", "width: 5%; cursor: pointer; text-align: left;")
        __ctrl.Attributes.Add("class", "tditem highlightTR")

        Dim __ctrl1 As System.Web.UI.DataBoundLiteralControl = Me.__BuildControl__control44()
        Dim __parser As System.Web.UI.IParserAccessor = __ctrl
        __parser.AddParsedSubObject(__ctrl1)

        AddHandler __ctrl.DataBinding, AddressOf Me.__DataBinding__control43

        __BuildControl__control43 = __ctrl
    End Function

    ''' <summary>
    ''' Sets the same data-indno and data-mark keys as the other bound cells. It also puts the full
    ''' INC_REMARK, unencoded here, into the title attribute, so the remark shows as the cell's
    ''' tooltip as well as in the span.
    ''' </summary>
    Public Sub __DataBinding__control43(ByVal sender As Object, ByVal e As System.EventArgs)
        Dim Container As System.Web.UI.WebControls.RepeaterItem
        Dim target As System.Web.UI.HtmlControls.HtmlTableCell = CType(sender, System.Web.UI.HtmlControls.HtmlTableCell)
        Container = CType(target.BindingContainer, System.Web.UI.WebControls.RepeaterItem)
        target.Attributes("title") = System.Convert.ToString(Container.DataItem("INC_REMARK"), System.Globalization.CultureInfo.CurrentCulture)
        target.Attributes("data-indno") = System.Convert.ToString(Container.DataItem("INC_SLNO"), System.Globalization.CultureInfo.CurrentCulture)
        target.Attributes("data-mark") = System.Convert.ToString(Container.DataItem("INC_MARK"), System.Globalization.CultureInfo.CurrentCulture)
    End Sub

    ''' <summary>
    ''' Text box supltext starts empty and has no DataBinding handler, so every row renders it
    ''' blank. The onfocus script selects any text already in it, so typing replaces that text. The
    ''' fixed ID repeats in each row, but each RepeaterItem is a naming container, so the rendered
    ''' names stay distinct per row.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Function __BuildControl__control46() As System.Web.UI.HtmlControls.HtmlInputText
        Dim __ctrl As System.Web.UI.HtmlControls.HtmlInputText

        __ctrl = New System.Web.UI.HtmlControls.HtmlInputText
        __ctrl.ID = "supltext"
        __ctrl.Attributes.Add("onfocus", "this.select()")
        __ctrl.Attributes.Add("type", "text")
        __ctrl.Value = ""
        __ctrl.Attributes.Add("class", "supplr")
        __ctrl.Attributes.Add("style", "width: 94%;")

        __BuildControl__control46 = __ctrl
    End Function

    ''' <summary>
    ''' Hidden field suplhidden is rendered with an empty value on every row. Nothing in this file
    ''' binds it or reads it back.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Function __BuildControl__control47() As System.Web.UI.HtmlControls.HtmlInputHidden
        Dim __ctrl As System.Web.UI.HtmlControls.HtmlInputHidden

        __ctrl = New System.Web.UI.HtmlControls.HtmlInputHidden
        __ctrl.ID = "suplhidden"
        __ctrl.Attributes.Add("type", "hidden")
        __ctrl.Value = ""

        __BuildControl__control47 = __ctrl
    End Function

    ''' <summary>
    ''' Second empty hidden field of the same cell. It is built like suplhidden but under its own
    ''' ID, so each row posts the two values separately.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Function __BuildControl__control48() As System.Web.UI.HtmlControls.HtmlInputHidden
        Dim __ctrl As System.Web.UI.HtmlControls.HtmlInputHidden

        __ctrl = New System.Web.UI.HtmlControls.HtmlInputHidden
        __ctrl.ID = "suplbeforehidden"
        __ctrl.Attributes.Add("type", "hidden")
        __ctrl.Value = ""

        __BuildControl__control48 = __ctrl
    End Function

    ''' <summary>
    ''' Builds a cell hidden with display:none that groups supltext and its two hidden fields.
    ''' Because they are hidden by CSS rather than disabled, they stay part of the form and are
    ''' still submitted. Whitespace literals sit between the children, and the order of the adds
    ''' here is the order they appear in the markup.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Function __BuildControl__control45() As System.Web.UI.HtmlControls.HtmlTableCell
        Dim __ctrl As System.Web.UI.HtmlControls.HtmlTableCell

        __ctrl = New System.Web.UI.HtmlControls.HtmlTableCell("td")
        __ctrl.Attributes.Add("style", "width: 5%; display: none;")
        __ctrl.Attributes.Add("class", "highlightTR")

        Dim __ctrl1 As System.Web.UI.HtmlControls.HtmlInputText
        Dim __parser As System.Web.UI.IParserAccessor = __ctrl
        __parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "                                            "))
        __ctrl1 = Me.__BuildControl__control46()
        __parser.AddParsedSubObject(__ctrl1)
        __parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "                                            "))

        Dim __ctrl2 As System.Web.UI.HtmlControls.HtmlInputHidden = Me.__BuildControl__control47()
        __parser.AddParsedSubObject(__ctrl2)
        __parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "                                            "))

        Dim __ctrl3 As System.Web.UI.HtmlControls.HtmlInputHidden = Me.__BuildControl__control48()
        __parser.AddParsedSubObject(__ctrl3)
        __parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "                                        "))

        __BuildControl__control45 = __ctrl
    End Function

    ''' <summary>
    ''' Text box authoritytxt has a red left border and browser autocomplete turned off. Its value
    ''' and enabled state are set per row by __DataBinding__control50, which is why the handler is
    ''' attached here.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Function __BuildControl__control50() As System.Web.UI.HtmlControls.HtmlInputText
        Dim __ctrl As System.Web.UI.HtmlControls.HtmlInputText

        __ctrl = New System.Web.UI.HtmlControls.HtmlInputText
        __ctrl.Attributes.Add("type", "text")
        __ctrl.Attributes.Add("onfocus", "this.select()")
        __ctrl.ID = "authoritytxt"
        __ctrl.Attributes.Add("style", "border-left: 3px solid red;" & vbCrLf & "                                                width: 91%;")
        __ctrl.Attributes.Add("class", "authrty")
        __ctrl.Attributes.Add("autocomplete", "off")

        AddHandler __ctrl.DataBinding, AddressOf Me.__DataBinding__control50

        __BuildControl__control50 = __ctrl
    End Function

    ''' <summary>
    ''' Fills the box with DAC_DESC and disables it when INC_MARK is "Y", so an already marked row
    ''' shows that text read-only. Browsers do not submit disabled fields, so for such rows no
    ''' edited value comes back. data-mark is repeated on the input itself, so the flag can be read
    ''' from the box as well as from the cells.
    ''' </summary>
    Public Sub __DataBinding__control50(ByVal sender As Object, ByVal e As System.EventArgs)
        Dim Container As System.Web.UI.WebControls.RepeaterItem
        Dim target As System.Web.UI.HtmlControls.HtmlInputText = CType(sender, System.Web.UI.HtmlControls.HtmlInputText)
        Container = CType(target.BindingContainer, System.Web.UI.WebControls.RepeaterItem)
        target.Value = System.Convert.ToString(Container.DataItem("DAC_DESC"), System.Globalization.CultureInfo.CurrentCulture)
        target.Disabled = (Container.DataItem("INC_MARK") = "Y")
        target.Attributes("data-mark") = System.Convert.ToString(Container.DataItem("INC_MARK"), System.Globalization.CultureInfo.CurrentCulture)
    End Sub

    ''' <summary>
    ''' Hidden companion of authoritytxt, rendered empty with class authorityhidden. No binding in
    ''' this file sets it.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Function __BuildControl__control51() As System.Web.UI.HtmlControls.HtmlInputHidden
        Dim __ctrl As System.Web.UI.HtmlControls.HtmlInputHidden

        __ctrl = New System.Web.UI.HtmlControls.HtmlInputHidden
        __ctrl.ID = "authorityhidden"
        __ctrl.Attributes.Add("class", "authorityhidden")
        __ctrl.Attributes.Add("type", "hidden")
        __ctrl.Value = ""

        __BuildControl__control51 = __ctrl
    End Function

    ''' <summary>
    ''' Puts authoritytxt and authorityhidden together in one 10% wide cell. Unlike the other bound
    ''' cells, this cell has no DataBinding handler, so its own tag carries no data-indno or
    ''' data-mark.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Function __BuildControl__control49() As System.Web.UI.HtmlControls.HtmlTableCell
        Dim __ctrl As System.Web.UI.HtmlControls.HtmlTableCell

        __ctrl = New System.Web.UI.HtmlControls.HtmlTableCell("td")
        __ctrl.Attributes.Add("style", "width: 10%;")
        __ctrl.Attributes.Add("class", "highlightTR")

        Dim __ctrl1 As System.Web.UI.HtmlControls.HtmlInputText
        Dim __parser As System.Web.UI.IParserAccessor = __ctrl
        __parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "                                            "))
        __ctrl1 = Me.__BuildControl__control50()
        __parser.AddParsedSubObject(__ctrl1)
        __parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "                                            "))

        Dim __ctrl2 As System.Web.UI.HtmlControls.HtmlInputHidden = Me.__BuildControl__control51()
        __parser.AddParsedSubObject(__ctrl2)
        __parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "                                        "))

        __BuildControl__control49 = __ctrl
    End Function

    ''' <summary>
    ''' Checkbox closechk. Its only per-row logic is its visibility, which __DataBinding__control53
    ''' decides.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Function __BuildControl__control53() As System.Web.UI.HtmlControls.HtmlInputCheckBox
        Dim __ctrl As System.Web.UI.HtmlControls.HtmlInputCheckBox

        __ctrl = New System.Web.UI.HtmlControls.HtmlInputCheckBox
        __ctrl.Attributes.Add("type", "checkbox")
        __ctrl.ID = "closechk"
        __ctrl.Attributes.Add("class", "closechk")

        AddHandler __ctrl.DataBinding, AddressOf Me.__DataBinding__control53

        __BuildControl__control53 = __ctrl
    End Function

    ''' <summary>
    ''' Hides the checkbox when INC_MARK is "Y". A server control whose Visible is false is not
    ''' rendered at all, so a marked row has no checkbox to post. Any other INC_MARK value,
    ''' including an empty one, keeps it. This test, the disable test in __DataBinding__control50
    ''' and the data-mark attributes all hinge on the same "Y" value and have to change together.
    ''' </summary>
    Public Sub __DataBinding__control53(ByVal sender As Object, ByVal e As System.EventArgs)
        Dim Container As System.Web.UI.WebControls.RepeaterItem
        Dim target As System.Web.UI.HtmlControls.HtmlInputCheckBox = CType(sender, System.Web.UI.HtmlControls.HtmlInputCheckBox)
        Container = CType(target.BindingContainer, System.Web.UI.WebControls.RepeaterItem)
        target.Visible = (Container.DataItem("INC_MARK") <> "Y")
    End Sub

    ''' <summary>
    ''' Right-aligned cell for closechk. Its DataBinding handler gives it the same data-indno and
    ''' data-mark attributes as the other bound cells.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Function __BuildControl__control52() As System.Web.UI.HtmlControls.HtmlTableCell
        Dim __ctrl As System.Web.UI.HtmlControls.HtmlTableCell

        __ctrl = New System.Web.UI.HtmlControls.HtmlTableCell("td")
        __ctrl.Attributes.Add("style", "width: 5%; text-align: right;")
        __ctrl.Attributes.Add("class", "tditemchk")

        Dim __ctrl1 As System.Web.UI.HtmlControls.HtmlInputCheckBox
        Dim __parser As System.Web.UI.IParserAccessor = __ctrl
        __parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "                                            "))
        __ctrl1 = Me.__BuildControl__control53()
        __parser.AddParsedSubObject(__ctrl1)
        __parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "                                        "))

        AddHandler __ctrl.DataBinding, AddressOf Me.__DataBinding__control52

        __BuildControl__control52 = __ctrl
    End Function

    Public Sub __DataBinding__control52(ByVal sender As Object, ByVal e As System.EventArgs)
        Dim Container As System.Web.UI.WebControls.RepeaterItem
        Dim target As System.Web.UI.HtmlControls.HtmlTableCell = CType(sender, System.Web.UI.HtmlControls.HtmlTableCell)
        Container = CType(target.BindingContainer, System.Web.UI.WebControls.RepeaterItem)
        target.Attributes("data-indno") = System.Convert.ToString(Container.DataItem("INC_SLNO"), System.Globalization.CultureInfo.CurrentCulture)
        target.Attributes("data-mark") = System.Convert.ToString(Container.DataItem("INC_MARK"), System.Globalization.CultureInfo.CurrentCulture)
    End Sub

    ''' <summary>
    ''' Adds thirteen cells to the row in a fixed order, and that order is the left-to-right column
    ''' order of every item row. Inserting or moving a cell here shifts every column after it. The
    ''' last five are the cells built from __BuildControl__control41 through
    ''' __BuildControl__control52 in this file.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Sub __BuildControl__control16(ByVal __ctrl As System.Web.UI.HtmlControls.HtmlTableCellCollection)
        Dim __ctrl1 As System.Web.UI.HtmlControls.HtmlTableCell

        __ctrl1 = Me.__BuildControl__control17()
        __ctrl.Add(__ctrl1)

        Dim __ctrl2 As System.Web.UI.HtmlControls.HtmlTableCell

        __ctrl2 = Me.__BuildControl__control23()
        __ctrl.Add(__ctrl2)

        Dim __ctrl3 As System.Web.UI.HtmlControls.HtmlTableCell

        __ctrl3 = Me.__BuildControl__control26()
        __ctrl.Add(__ctrl3)

        Dim __ctrl4 As System.Web.UI.HtmlControls.HtmlTableCell

        __ctrl4 = Me.__BuildControl__control29()
        __ctrl.Add(__ctrl4)

        Dim __ctrl5 As System.Web.UI.HtmlControls.HtmlTableCell

        __ctrl5 = Me.__BuildControl__control32()
        __ctrl.Add(__ctrl5)

        Dim __ctrl6 As System.Web.UI.HtmlControls.HtmlTableCell

        __ctrl6 = Me.__BuildControl__control34()
        __ctrl.Add(__ctrl6)

        Dim __ctrl7 As System.Web.UI.HtmlControls.HtmlTableCell

        __ctrl7 = Me.__BuildControl__control37()
        __ctrl.Add(__ctrl7)

        Dim __ctrl8 As System.Web.UI.HtmlControls.HtmlTableCell

        __ctrl8 = Me.__BuildControl__control39()
        __ctrl.Add(__ctrl8)

        Dim __ctrl9 As System.Web.UI.HtmlControls.HtmlTableCell

        __ctrl9 = Me.__BuildControl__control41()
        __ctrl.Add(__ctrl9)

        Dim __ctrl10 As System.Web.UI.HtmlControls.HtmlTableCell

        __ctrl10 = Me.__BuildControl__control43()
        __ctrl.Add(__ctrl10)

        Dim __ctrl11 As System.Web.UI.HtmlControls.HtmlTableCell

        __ctrl11 = Me.__BuildControl__control45()
        __ctrl.Add(__ctrl11)

        Dim __ctrl12 As System.Web.UI.HtmlControls.HtmlTableCell

        __ctrl12 = Me.__BuildControl__control49()
        __ctrl.Add(__ctrl12)

        Dim __ctrl13 As System.Web.UI.HtmlControls.HtmlTableCell

        __ctrl13 = Me.__BuildControl__control52()
        __ctrl.Add(__ctrl13)
    End Sub

    ''' <summary>
    ''' Builds the item row trmast and fills its Cells collection through __BuildControl__control16.
    ''' The ID trmast repeats in every item, and the enclosing RepeaterItem keeps each rendered ID
    ''' unique.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Function __BuildControl__control15() As System.Web.UI.HtmlControls.HtmlTableRow
        Dim __ctrl As System.Web.UI.HtmlControls.HtmlTableRow

        __ctrl = New System.Web.UI.HtmlControls.HtmlTableRow
        __ctrl.TemplateControl = Me
        __ctrl.ID = "trmast"

        Me.__BuildControl__control16(__ctrl.Cells)

        AddHandler __ctrl.DataBinding, AddressOf Me.__DataBinding__control15

        __BuildControl__control15 = __ctrl
    End Function

    ''' <summary>
    ''' Numbers rows from one: data-slno is the item's zero-based ItemIndex plus one. For example,
    ''' ItemIndex 0 gives "1" and ItemIndex 3 gives "4". The number follows the order of the bound
    ''' data, not any data column.
    ''' </summary>
    Public Sub __DataBinding__control15(ByVal sender As Object, ByVal e As System.EventArgs)
        Dim Container As System.Web.UI.WebControls.RepeaterItem
        Dim target As System.Web.UI.HtmlControls.HtmlTableRow = CType(sender, System.Web.UI.HtmlControls.HtmlTableRow)
        Container = CType(target.BindingContainer, System.Web.UI.WebControls.RepeaterItem)
        target.Attributes("data-slno") = System.Convert.ToString((Container.ItemIndex + 1), System.Globalization.CultureInfo.CurrentCulture)
    End Sub

    ''' <summary>
    ''' Body of the item template. The repeater calls it once per data item, passing the new
    ''' RepeaterItem as the container, and it adds the row between two text literals. Because the
    ''' row is created inside this call, each item gets its own row, cells and handlers.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Sub __BuildControl__control14(ByVal __ctrl As System.Web.UI.Control)
        Dim __ctrl1 As System.Web.UI.HtmlControls.HtmlTableRow

        Dim __parser As System.Web.UI.IParserAccessor = __ctrl
        __parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "                                <body>" & vbCrLf & "                                    "))
        __ctrl1 = Me.__BuildControl__control15()
        __parser.AddParsedSubObject(__ctrl1)
        __parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "                                </body>" & vbCrLf & "                            "))
    End Sub

    ''' <summary>
    ''' Body of the footer template, which is instantiated once after all items. It writes only the
    ''' closing table tag text, so a matching opening tag has to be rendered before the first item
    ''' for the markup to balance.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Sub __BuildControl__control54(ByVal __ctrl As System.Web.UI.Control)
        Dim __parser As System.Web.UI.IParserAccessor = __ctrl
        __parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "                                </table>" & vbCrLf & "                            "))

    End Sub

    ''' <summary>
    ''' Creates the repeater and stores it in rptIndentAuthorize before the templates are assigned.
    ''' The templates hold only delegates, so nothing is built until DataBind runs. At that point
    ''' the header is instantiated once, the item template once per data row, and the footer once,
    ''' so an empty data source still renders the header and footer.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Function __BuildControlrptIndentAuthorize() As Global.System.Web.UI.WebControls.Repeater
        Dim __ctrl As Global.System.Web.UI.WebControls.Repeater

        __ctrl = New Global.System.Web.UI.WebControls.Repeater
        Me.rptIndentAuthorize = __ctrl
        __ctrl.TemplateControl = Me
        __ctrl.HeaderTemplate = New Global.System.Web.UI.CompiledTemplateBuilder(AddressOf Me.__BuildControl__control11)
        __ctrl.ItemTemplate = New Global.System.Web.UI.CompiledTemplateBuilder(AddressOf Me.__BuildControl__control14)
        __ctrl.FooterTemplate = New Global.System.Web.UI.CompiledTemplateBuilder(AddressOf Me.__BuildControl__control54)
        __ctrl.ID = "rptIndentAuthorize"

        __BuildControlrptIndentAuthorize = __ctrl
    End Function

    ''' <summary>
    ''' Button1 has empty text and the CSS class "hide". The style sheet skin is applied before ID,
    ''' Text and CssClass are set, so these explicit values win over anything the skin supplies.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Function __BuildControlButton1() As Global.System.Web.UI.WebControls.Button
        Dim __ctrl As Global.System.Web.UI.WebControls.Button

        __ctrl = New Global.System.Web.UI.WebControls.Button
        Me.Button1 = __ctrl
        __ctrl.TemplateControl = Me
        __ctrl.ApplyStyleSheetSkin(Me)
        __ctrl.ID = "Button1"
        __ctrl.Text = ""
        __ctrl.CssClass = "hide"

        __BuildControlButton1 = __ctrl
    End Function

    ''' <summary>
    ''' Button2 follows the same order as Button1: the skin is applied first and the explicit
    ''' properties after, so the "hide" class and the empty text override the skin.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Function __BuildControlButton2() As Global.System.Web.UI.WebControls.Button
        Dim __ctrl As Global.System.Web.UI.WebControls.Button

        __ctrl = New Global.System.Web.UI.WebControls.Button
        Me.Button2 = __ctrl
        __ctrl.TemplateControl = Me
        __ctrl.ApplyStyleSheetSkin(Me)
        __ctrl.ID = "Button2"
        __ctrl.Text = ""
        __ctrl.CssClass = "hide"

        __BuildControlButton2 = __ctrl
    End Function

    ''' <summary>
    ''' btndisp is a client button with type="button", which does not submit the form by itself, and
    ''' it is hidden by an inline display:none style. The btndisp field is assigned before the
    ''' remaining attributes are set.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Function __BuildControlbtndisp() As Global.System.Web.UI.HtmlControls.HtmlInputButton
        Dim __ctrl As Global.System.Web.UI.HtmlControls.HtmlInputButton

        __ctrl = New Global.System.Web.UI.HtmlControls.HtmlInputButton
        Me.btndisp = __ctrl
        __ctrl.TemplateControl = Me
        __ctrl.Attributes.Add("type", "button")
        __ctrl.ID = "btndisp"
        __ctrl.Attributes.Add("style", "display: none;")

        __BuildControlbtndisp = __ctrl
    End Function

    ''' <summary>
    ''' Header cell thindno with the fixed label "Indent#". Like the other th builders below, it
    ''' holds only static text and has no DataBinding handler, so its content is the same on every
    ''' request.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Function __BuildControl__control56() As System.Web.UI.HtmlControls.HtmlTableCell
        Dim __ctrl As System.Web.UI.HtmlControls.HtmlTableCell

        __ctrl = New System.Web.UI.HtmlControls.HtmlTableCell("th")
        __ctrl.TemplateControl = Me
        __ctrl.Attributes.Add("style", "width: 5%")
        __ctrl.ID = "thindno"

        Dim __parser As System.Web.UI.IParserAccessor = __ctrl
        __parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "                                                Indent#" & vbCrLf & "                                            "))

        __BuildControl__control56 = __ctrl
    End Function

    ''' <summary>
    ''' Header cell thitem, 8% wide, with the fixed label "Item".
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Function __BuildControl__control57() As System.Web.UI.HtmlControls.HtmlTableCell
        Dim __ctrl As System.Web.UI.HtmlControls.HtmlTableCell

        __ctrl = New System.Web.UI.HtmlControls.HtmlTableCell("th")
        __ctrl.TemplateControl = Me
        __ctrl.Attributes.Add("style", "width: 8%;")
        __ctrl.ID = "thitem"

        Dim __parser As System.Web.UI.IParserAccessor = __ctrl
        __parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "                                                Item" & vbCrLf & "                                            "))

        __BuildControl__control57 = __ctrl
    End Function

    ''' <summary>
    ''' Header cell thcomb, 8% wide, with the fixed label "Combination".
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Function __BuildControl__control58() As System.Web.UI.HtmlControls.HtmlTableCell
        Dim __ctrl As System.Web.UI.HtmlControls.HtmlTableCell

        __ctrl = New System.Web.UI.HtmlControls.HtmlTableCell("th")
        __ctrl.TemplateControl = Me
        __ctrl.Attributes.Add("style", "width: 8%;")
        __ctrl.ID = "thcomb"

        Dim __parser As System.Web.UI.IParserAccessor = __ctrl
        __parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "                                                Combination" & vbCrLf & "                                            "))

        __BuildControl__control58 = __ctrl
    End Function

    ''' <summary>
    ''' Header cell thsup, 8% wide, with the fixed label "Supplier".
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Function __BuildControl__control59() As System.Web.UI.HtmlControls.HtmlTableCell
        Dim __ctrl As System.Web.UI.HtmlControls.HtmlTableCell

        __ctrl = New System.Web.UI.HtmlControls.HtmlTableCell("th")
        __ctrl.TemplateControl = Me
        __ctrl.Attributes.Add("style", "width: 8%;")
        __ctrl.ID = "thsup"

        Dim __parser As System.Web.UI.IParserAccessor = __ctrl
        __parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "                                                Supplier" & vbCrLf & "                                            "))

        __BuildControl__control59 = __ctrl
    End Function

    ''' <summary>
    ''' Header cell thmanuf, 8% wide, with the fixed label "Manufacturer".
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Function __BuildControl__control60() As System.Web.UI.HtmlControls.HtmlTableCell
        Dim __ctrl As System.Web.UI.HtmlControls.HtmlTableCell

        __ctrl = New System.Web.UI.HtmlControls.HtmlTableCell("th")
        __ctrl.TemplateControl = Me
        __ctrl.Attributes.Add("style", "width: 8%;")
        __ctrl.ID = "thmanuf"

        Dim __parser As System.Web.UI.IParserAccessor = __ctrl
        __parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "                                                Manufacturer" & vbCrLf & "                                            "))

        __BuildControl__control60 = __ctrl
    End Function

    ''' <summary>
    ''' Header cell thdoc, 8% wide, with the fixed label "Doctor".
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Function __BuildControl__control61() As System.Web.UI.HtmlControls.HtmlTableCell
        Dim __ctrl As System.Web.UI.HtmlControls.HtmlTableCell

        __ctrl = New System.Web.UI.HtmlControls.HtmlTableCell("th")
        __ctrl.TemplateControl = Me
        __ctrl.Attributes.Add("style", "width: 8%;")
        __ctrl.ID = "thdoc"

        Dim __parser As System.Web.UI.IParserAccessor = __ctrl
        __parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "                                                Doctor" & vbCrLf & "                                            "))

        __BuildControl__control61 = __ctrl
    End Function

    ''' <summary>
    ''' Header cell thstorestk with the label "Store Stock", 5% wide and right-aligned, unlike the
    ''' left-aligned label cells above.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Function __BuildControl__control62() As System.Web.UI.HtmlControls.HtmlTableCell
        Dim __ctrl As System.Web.UI.HtmlControls.HtmlTableCell

        __ctrl = New System.Web.UI.HtmlControls.HtmlTableCell("th")
        __ctrl.TemplateControl = Me
        __ctrl.Attributes.Add("style", "width: 5%; text-align: right;")
        __ctrl.ID = "thstorestk"

        Dim __parser As System.Web.UI.IParserAccessor = __ctrl
        __parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf & "                                                Store Stock" & vbCrLf & "                                            "))

        __BuildControl__control62 = __ctrl
    End Function
End Class
End Namespace
