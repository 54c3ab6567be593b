Option Strict On
Option Explicit On

Imports System.Web.UI
Imports System.Web.UI.HtmlControls

Namespace ASP
Partial Public Class op_patientediting_aspx
    Inherits Global.OP_PatientEditing

    ''' <summary>
    ''' Builds the City text box and stores it in txtCity before configuring it, so the field and
    ''' the returned control are one object. Each SetAttribute call through IAttributeAccessor adds
    ''' a raw attribute that is rendered unchanged on the input tag. That is how type, tabindex,
    ''' placeholder, style, autocomplete, class and both data- attributes reach the markup exactly
    ''' as written here.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControltxtCity() As HtmlInputText
        Dim result As HtmlInputText
        Dim control As HtmlInputText = New HtmlInputText()
        txtCity = control
        CType(control, IAttributeAccessor).SetAttribute("type", "text")
        control.ID = "txtCity"
        control.Name = "txtCity"
        CType(control, IAttributeAccessor).SetAttribute("tabindex", "17")
        CType(control, IAttributeAccessor).SetAttribute("placeholder", "City")
        ' text-transform: uppercase only changes how the text is drawn. The browser still submits
        ' the characters in the case they were typed, so a value read back on the server can be
        ' lower case.
        CType(control, IAttributeAccessor).SetAttribute("style", "width: 90%; text-transform: uppercase;")
        CType(control, IAttributeAccessor).SetAttribute("autocomplete", "off")
        ' MaxLength is rendered as the maxlength attribute, so the browser stops typing at 40
        ' characters. The control itself does not cut down a longer value that arrives in a post.
        control.MaxLength = 40
        CType(control, IAttributeAccessor).SetAttribute("class", "NewText")
        ' data-manname and data-tab are plain custom attributes and give the control no server
        ' behaviour. The value Rg_Code is also set on txtRegion, so a browser lookup by this
        ' attribute value matches two inputs.
        CType(control, IAttributeAccessor).SetAttribute("data-manname", "Rg_Code")
        CType(control, IAttributeAccessor).SetAttribute("data-tab", "first")
        result = control
        Return result
    End Function

    ''' <summary>
    ''' Builds the hidden input that sits beside txtCity in the same table cell and stores it in
    ''' hidCity. It gets only an ID and no Name, placeholder or length limit.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlhidCity() As HtmlInputHidden
        Dim result As HtmlInputHidden
        Dim control As HtmlInputHidden = New HtmlInputHidden()
        hidCity = control
        CType(control, IAttributeAccessor).SetAttribute("type", "hidden")
        control.ID = "hidCity"
        result = control
        Return result
    End Function

    ''' <summary>
    ''' Builds the cell for the City pair. AddParsedSubObject appends children in call order, so the
    ''' cell renders whitespace, txtCity, whitespace, hidCity, whitespace. Swapping the two builder
    ''' calls would swap the inputs both in the markup and in the cell's Controls collection. The
    ''' LiteralControl strings only carry line breaks and indentation into the output.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control19() As HtmlTableCell
        Dim result As HtmlTableCell
        Dim cell As HtmlTableCell = New HtmlTableCell("td")
        Dim textControl As HtmlInputText
        Dim hiddenControl As HtmlInputHidden
        Dim parser As IParserAccessor = cell
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                                                            "))
        textControl = __BuildControltxtCity()
        parser.AddParsedSubObject(textControl)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                                                            "))
        hiddenControl = __BuildControlhidCity()
        parser.AddParsedSubObject(hiddenControl)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                                                        "))
        result = cell
        Return result
    End Function

    ''' <summary>
    ''' Caption cell: a td whose only child is the literal text "Emirates", written to the output
    ''' as-is.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control20() As HtmlTableCell
        Dim result As HtmlTableCell
        Dim cell As HtmlTableCell = New HtmlTableCell("td")
        Dim parser As IParserAccessor = cell
        parser.AddParsedSubObject(New LiteralControl("Emirates"))
        result = cell
        Return result
    End Function

    ''' <summary>
    ''' Follows the same pattern as the City box, with tabindex 18. Keyboard focus therefore moves
    ''' City (17), Emirates (18), Region (19), Pin (20) through this part of the form. Its
    ''' data-manname value is Ptc_Loadd2.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControltxtEmirates() As HtmlInputText
        Dim result As HtmlInputText
        Dim control As HtmlInputText = New HtmlInputText()
        txtEmirates = control
        CType(control, IAttributeAccessor).SetAttribute("type", "text")
        control.ID = "txtEmirates"
        CType(control, IAttributeAccessor).SetAttribute("tabindex", "18")
        control.Name = "txtEmirates"
        CType(control, IAttributeAccessor).SetAttribute("placeholder", "Emirates")
        CType(control, IAttributeAccessor).SetAttribute("style", "width: 90%; text-transform: uppercase;")
        CType(control, IAttributeAccessor).SetAttribute("autocomplete", "off")
        control.MaxLength = 40
        CType(control, IAttributeAccessor).SetAttribute("class", "NewText")
        CType(control, IAttributeAccessor).SetAttribute("data-manname", "Ptc_Loadd2")
        CType(control, IAttributeAccessor).SetAttribute("data-tab", "first")
        result = control
        Return result
    End Function

    ''' <summary>
    ''' Hidden partner for txtEmirates, stored in hidEmirates. Here the ID is set before the type
    ''' attribute, which does not change the rendered input.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlhidEmirates() As HtmlInputHidden
        Dim result As HtmlInputHidden
        Dim control As HtmlInputHidden = New HtmlInputHidden()
        hidEmirates = control
        control.ID = "hidEmirates"
        CType(control, IAttributeAccessor).SetAttribute("type", "hidden")
        result = control
        Return result
    End Function

    ''' <summary>
    ''' Emirates input cell. Unlike the City and Region cells, no whitespace literal comes first, so
    ''' the text box directly follows the opening td tag. The child order is txtEmirates,
    ''' whitespace, hidEmirates, whitespace.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control21() As HtmlTableCell
        Dim result As HtmlTableCell
        Dim cell As HtmlTableCell = New HtmlTableCell("td")
        Dim textControl As HtmlInputText = __BuildControltxtEmirates()
        Dim hiddenControl As HtmlInputHidden
        Dim parser As IParserAccessor = cell
        parser.AddParsedSubObject(textControl)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                                                            "))
        hiddenControl = __BuildControlhidEmirates()
        parser.AddParsedSubObject(hiddenControl)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                                                        "))
        result = cell
        Return result
    End Function

    ''' <summary>
    ''' Fills a row's cell collection with four cells in a fixed order: the cell from
    ''' __BuildControl__control18, the City input cell, the Emirates caption, then the Emirates
    ''' input cell. Add appends, so this call order is the column order of the rendered tr. Passing
    ''' a row that already has cells would put these after them.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()>
    Private Sub __BuildControl__control17(ByVal cells As HtmlTableCellCollection)
        Dim cell1 As HtmlTableCell = __BuildControl__control18()
        cells.Add(cell1)
        Dim cell2 As HtmlTableCell = __BuildControl__control19()
        cells.Add(cell2)
        Dim cell3 As HtmlTableCell = __BuildControl__control20()
        cells.Add(cell3)
        Dim cell4 As HtmlTableCell = __BuildControl__control21()
        cells.Add(cell4)
    End Sub

    ''' <summary>
    ''' Creates the trCity row, stores it in trCity, points its TemplateControl at this page and
    ''' sets its ID, then fills its cells, so the row is complete when returned. Because the row is
    ''' held in a field, setting its Visible to False hides the City and Emirates fields together.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControltrCity() As HtmlTableRow
        Dim result As HtmlTableRow
        Dim row As HtmlTableRow = New HtmlTableRow()
        trCity = row
        row.TemplateControl = Me
        row.ID = "trCity"
        __BuildControl__control17(row.Cells)
        result = row
        Return result
    End Function

    ''' <summary>
    ''' Caption cell containing the literal "Region".
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control23() As HtmlTableCell
        Dim result As HtmlTableCell
        Dim cell As HtmlTableCell = New HtmlTableCell("td")
        Dim parser As IParserAccessor = cell
        parser.AddParsedSubObject(New LiteralControl("Region"))
        result = cell
        Return result
    End Function

    ''' <summary>
    ''' Region text box, tabindex 19. Unlike the City, Emirates and Pin boxes, its style has no
    ''' text-transform, so text shows in the case it was typed. Its data-manname Rg_Code is the same
    ''' value given to txtCity.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControltxtRegion() As HtmlInputText
        Dim result As HtmlInputText
        Dim control As HtmlInputText = New HtmlInputText()
        txtRegion = control
        CType(control, IAttributeAccessor).SetAttribute("type", "text")
        control.ID = "txtRegion"
        CType(control, IAttributeAccessor).SetAttribute("tabindex", "19")
        control.Name = "txtRegion"
        CType(control, IAttributeAccessor).SetAttribute("placeholder", "Region")
        CType(control, IAttributeAccessor).SetAttribute("style", "width: 90%; ")
        CType(control, IAttributeAccessor).SetAttribute("autocomplete", "off")
        control.MaxLength = 40
        CType(control, IAttributeAccessor).SetAttribute("class", "NewText")
        CType(control, IAttributeAccessor).SetAttribute("data-manname", "Rg_Code")
        CType(control, IAttributeAccessor).SetAttribute("data-tab", "first")
        result = control
        Return result
    End Function

    ''' <summary>
    ''' Hidden partner for txtRegion, stored in hidRegion and placed after it in the same cell by
    ''' __BuildControl__control24.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlhidRegion() As HtmlInputHidden
        Dim result As HtmlInputHidden
        Dim control As HtmlInputHidden = New HtmlInputHidden()
        hidRegion = control
        control.ID = "hidRegion"
        CType(control, IAttributeAccessor).SetAttribute("type", "hidden")
        CType(control, IAttributeAccessor).SetAttribute("style", "width:35px")
        result = control
        Return result
    End Function

    ''' <summary>
    ''' Region input cell, with the same child order as the City cell: whitespace, txtRegion,
    ''' whitespace, hidRegion, whitespace.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control24() As HtmlTableCell
        Dim result As HtmlTableCell
        Dim cell As HtmlTableCell = New HtmlTableCell("td")
        Dim textControl As HtmlInputText
        Dim hiddenControl As HtmlInputHidden
        Dim parser As IParserAccessor = cell
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                                                            "))
        textControl = __BuildControltxtRegion()
        parser.AddParsedSubObject(textControl)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                                                            "))
        hiddenControl = __BuildControlhidRegion()
        parser.AddParsedSubObject(hiddenControl)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                                                        "))
        result = cell
        Return result
    End Function

    ''' <summary>
    ''' Caption cell containing the literal "Pincode".
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control25() As HtmlTableCell
        Dim result As HtmlTableCell
        Dim cell As HtmlTableCell = New HtmlTableCell("td")
        Dim parser As IParserAccessor = cell
        parser.AddParsedSubObject(New LiteralControl("Pincode"))
        result = cell
        Return result
    End Function

    ''' <summary>
    ''' Pin text box, tabindex 20. MaxLength 6 caps typed input at six characters: a six-digit code
    ''' such as 682001 fits, and the browser refuses a seventh key. Unlike the numeric fields in the
    ''' relative section, it has no onkeypress filter.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControltxtPin() As HtmlInputText
        Dim result As HtmlInputText
        Dim control As HtmlInputText = New HtmlInputText()
        txtPin = control
        CType(control, IAttributeAccessor).SetAttribute("type", "text")
        control.ID = "txtPin"
        control.Name = "txtPin"
        CType(control, IAttributeAccessor).SetAttribute("tabindex", "20")
        CType(control, IAttributeAccessor).SetAttribute("placeholder", "Pin")
        CType(control, IAttributeAccessor).SetAttribute("style", "width: 90%; text-transform: uppercase;")
        CType(control, IAttributeAccessor).SetAttribute("autocomplete", "off")
        control.MaxLength = 6
        CType(control, IAttributeAccessor).SetAttribute("class", "NewText")
        CType(control, IAttributeAccessor).SetAttribute("data-manname", "Ptc_Lopin")
        CType(control, IAttributeAccessor).SetAttribute("data-tab", "first")
        result = control
        Return result
    End Function

    ''' <summary>
    ''' Pin cell. The pin code has no hidden partner, so the cell holds only whitespace, txtPin and
    ''' a trailing literal that starts with two spaces.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control26() As HtmlTableCell
        Dim result As HtmlTableCell
        Dim cell As HtmlTableCell = New HtmlTableCell("td")
        Dim textControl As HtmlInputText
        Dim parser As IParserAccessor = cell
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                                                            "))
        textControl = __BuildControltxtPin()
        parser.AddParsedSubObject(textControl)
        parser.AddParsedSubObject(New LiteralControl("  " & vbCrLf & "                                                                        "))
        result = cell
        Return result
    End Function

    ''' <summary>
    ''' Builds the Region row's four cells in column order: the Region caption, the Region input
    ''' cell, the Pincode caption, then the Pin input cell.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()>
    Private Sub __BuildControl__control22(ByVal cells As HtmlTableCellCollection)
        Dim cell1 As HtmlTableCell = __BuildControl__control23()
        cells.Add(cell1)
        Dim cell2 As HtmlTableCell = __BuildControl__control24()
        cells.Add(cell2)
        Dim cell3 As HtmlTableCell = __BuildControl__control25()
        cells.Add(cell3)
        Dim cell4 As HtmlTableCell = __BuildControl__control26()
        cells.Add(cell4)
    End Sub

    ''' <summary>
    ''' Creates trRegion with the same steps as trCity: store the field, set TemplateControl and ID,
    ''' then fill Cells through __BuildControl__control22.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControltrRegion() As HtmlTableRow
        Dim result As HtmlTableRow
        Dim row As HtmlTableRow = New HtmlTableRow()
        trRegion = row
        row.TemplateControl = Me
        row.ID = "trRegion"
        __BuildControl__control22(row.Cells)
        result = row
        Return result
    End Function

    ''' <summary>
    ''' Caption cell containing the literal "Taluk/PO".
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control28() As HtmlTableCell
        Dim result As HtmlTableCell
        Dim cell As HtmlTableCell = New HtmlTableCell("td")
        Dim parser As IParserAccessor = cell
        parser.AddParsedSubObject(New LiteralControl("Taluk/PO"))
        result = cell
        Return result
    End Function

    ''' <summary>
    ''' Taluk text box, tabindex 21, with a 40-character limit and upper-case display. Its
    ''' data-manname is Tk_Code.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControltxtTaluk() As HtmlInputText
        Dim result As HtmlInputText
        Dim control As HtmlInputText = New HtmlInputText()
        txtTaluk = control
        CType(control, IAttributeAccessor).SetAttribute("type", "text")
        control.ID = "txtTaluk"
        control.Name = "txtTaluk"
        CType(control, IAttributeAccessor).SetAttribute("tabindex", "21")
        CType(control, IAttributeAccessor).SetAttribute("placeholder", "Taluk")
        CType(control, IAttributeAccessor).SetAttribute("style", "width: 90%; text-transform: uppercase;")
        CType(control, IAttributeAccessor).SetAttribute("autocomplete", "off")
        control.MaxLength = 40
        CType(control, IAttributeAccessor).SetAttribute("class", "NewText")
        CType(control, IAttributeAccessor).SetAttribute("data-manname", "Tk_Code")
        CType(control, IAttributeAccessor).SetAttribute("data-tab", "first")
        result = control
        Return result
    End Function

    ''' <summary>
    ''' Hidden partner for txtTaluk, stored in hidTaluk.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlhidTaluk() As HtmlInputHidden
        Dim result As HtmlInputHidden
        Dim control As HtmlInputHidden = New HtmlInputHidden()
        hidTaluk = control
        CType(control, IAttributeAccessor).SetAttribute("type", "hidden")
        control.ID = "hidTaluk"
        result = control
        Return result
    End Function

    ''' <summary>
    ''' Taluk input cell, in the order whitespace, txtTaluk, whitespace, hidTaluk, whitespace.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control29() As HtmlTableCell
        Dim result As HtmlTableCell
        Dim cell As HtmlTableCell = New HtmlTableCell("td")
        Dim textControl As HtmlInputText
        Dim hiddenControl As HtmlInputHidden
        Dim parser As IParserAccessor = cell
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                                                            "))
        textControl = __BuildControltxtTaluk()
        parser.AddParsedSubObject(textControl)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                                                            "))
        hiddenControl = __BuildControlhidTaluk()
        parser.AddParsedSubObject(hiddenControl)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                                                        "))
        result = cell
        Return result
    End Function

    ''' <summary>
    ''' Caption cell containing the literal "District".
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control30() As HtmlTableCell
        Dim result As HtmlTableCell
        Dim cell As HtmlTableCell = New HtmlTableCell("td")
        Dim parser As IParserAccessor = cell
        parser.AddParsedSubObject(New LiteralControl("District"))
        result = cell
        Return result
    End Function

    ''' <summary>
    ''' District text box, tabindex 22. Like txtRegion, it has no upper-case transform, so it
    ''' displays input as typed.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControltxtDistrict() As HtmlInputText
        Dim result As HtmlInputText
        Dim control As HtmlInputText = New HtmlInputText()
        txtDistrict = control
        CType(control, IAttributeAccessor).SetAttribute("type", "text")
        control.ID = "txtDistrict"
        CType(control, IAttributeAccessor).SetAttribute("tabindex", "22")
        control.Name = "txtDistrict"
        CType(control, IAttributeAccessor).SetAttribute("placeholder", "District")
        CType(control, IAttributeAccessor).SetAttribute("style", "width: 90%;")
        CType(control, IAttributeAccessor).SetAttribute("autocomplete", "off")
        control.MaxLength = 40
        CType(control, IAttributeAccessor).SetAttribute("class", "NewText")
        CType(control, IAttributeAccessor).SetAttribute("data-manname", "Ptc_Dtcode")
        CType(control, IAttributeAccessor).SetAttribute("data-tab", "first")
        result = control
        Return result
    End Function

    ''' <summary>
    ''' Hidden partner for txtDistrict, stored in hidDistrict.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlhidDistrict() As HtmlInputHidden
        Dim result As HtmlInputHidden
        Dim control As HtmlInputHidden = New HtmlInputHidden()
        hidDistrict = control
        control.ID = "hidDistrict"
        CType(control, IAttributeAccessor).SetAttribute("type", "hidden")
        result = control
        Return result
    End Function

    ''' <summary>
    ''' District input cell, with the same five-child order as the other paired cells.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control31() As HtmlTableCell
        Dim result As HtmlTableCell
        Dim cell As HtmlTableCell = New HtmlTableCell("td")
        Dim textControl As HtmlInputText
        Dim hiddenControl As HtmlInputHidden
        Dim parser As IParserAccessor = cell
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                                                            "))
        textControl = __BuildControltxtDistrict()
        parser.AddParsedSubObject(textControl)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                                                            "))
        hiddenControl = __BuildControlhidDistrict()
        parser.AddParsedSubObject(hiddenControl)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                                                        "))
        result = cell
        Return result
    End Function

    ''' <summary>
    ''' Builds the Taluk row's cells in column order: Taluk caption, Taluk input, District caption,
    ''' District input.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()>
    Private Sub __BuildControl__control27(ByVal cells As HtmlTableCellCollection)
        Dim cell1 As HtmlTableCell = __BuildControl__control28()
        cells.Add(cell1)
        Dim cell2 As HtmlTableCell = __BuildControl__control29()
        cells.Add(cell2)
        Dim cell3 As HtmlTableCell = __BuildControl__control30()
        cells.Add(cell3)
        Dim cell4 As HtmlTableCell = __BuildControl__control31()
        cells.Add(cell4)
    End Sub

    ''' <summary>
    ''' Creates trTaluk in the same way as trCity and trRegion, filling Cells through
    ''' __BuildControl__control27.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControltrTaluk() As HtmlTableRow
        Dim result As HtmlTableRow
        Dim row As HtmlTableRow = New HtmlTableRow()
        trTaluk = row
        row.TemplateControl = Me
        row.ID = "trTaluk"
        __BuildControl__control27(row.Cells)
        result = row
        Return result
    End Function

    ''' <summary>
    ''' Builds a label element, stored in lblState, whose only child is the text "State". float:
    ''' left lets the next inline content sit beside it. The label has no for attribute, so clicking
    ''' it does not move focus to txtState.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControllblState() As HtmlGenericControl
        Dim result As HtmlGenericControl
        Dim control As HtmlGenericControl = New HtmlGenericControl("label")
        lblState = control
        control.TemplateControl = Me
        control.ID = "lblState"
        CType(control, IAttributeAccessor).SetAttribute("style", "float: left; padding: 2px")
        Dim parser As IParserAccessor = control
        parser.AddParsedSubObject(New LiteralControl("State"))
        result = control
        Return result
    End Function

    ''' <summary>
    ''' State text box, tabindex 23. From this builder on, each control in this file also gets this
    ''' page as its TemplateControl, which the earlier input builders here do not set.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControltxtState() As HtmlInputText
        Dim result As HtmlInputText
        Dim control As HtmlInputText = New HtmlInputText()
        txtState = control
        control.TemplateControl = Me
        CType(control, IAttributeAccessor).SetAttribute("type", "text")
        control.ID = "txtState"
        control.Name = "txtState"
        CType(control, IAttributeAccessor).SetAttribute("tabindex", "23")
        CType(control, IAttributeAccessor).SetAttribute("placeholder", "State")
        CType(control, IAttributeAccessor).SetAttribute("style", "width: 90%; text-transform: uppercase;")
        CType(control, IAttributeAccessor).SetAttribute("autocomplete", "off")
        control.MaxLength = 40
        CType(control, IAttributeAccessor).SetAttribute("class", "NewText")
        CType(control, IAttributeAccessor).SetAttribute("data-manname", "St_Code")
        CType(control, IAttributeAccessor).SetAttribute("data-tab", "first")
        result = control
        Return result
    End Function

    ''' <summary>
    ''' Hidden partner for txtState, stored in hidState.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlhidState() As HtmlInputHidden
        Dim result As HtmlInputHidden
        Dim control As HtmlInputHidden = New HtmlInputHidden()
        hidState = control
        control.TemplateControl = Me
        CType(control, IAttributeAccessor).SetAttribute("type", "hidden")
        control.ID = "hidState"
        result = control
        Return result
    End Function

    ''' <summary>
    ''' Builds an HtmlSelect stored in cmbCOR, with no options added here. Its tabindex is 4, below
    ''' the 17–25 range of the fields around it. Browsers visit positive tabindex values in
    ''' ascending order, so it receives focus before all of them wherever it sits in the markup.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlcmbCOR() As HtmlSelect
        Dim result As HtmlSelect
        Dim control As HtmlSelect = New HtmlSelect()
        cmbCOR = control
        control.TemplateControl = Me
        control.ID = "cmbCOR"
        CType(control, IAttributeAccessor).SetAttribute("tabindex", "4")
        CType(control, IAttributeAccessor).SetAttribute("style", "width:93%;")
        result = control
        Return result
    End Function

    ''' <summary>
    ''' Mobile text box, tabindex 24, limited to 20 characters.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControltxtMobile() As HtmlInputText
        Dim result As HtmlInputText
        Dim control As HtmlInputText = New HtmlInputText()
        txtMobile = control
        control.TemplateControl = Me
        CType(control, IAttributeAccessor).SetAttribute("type", "text")
        control.ID = "txtMobile"
        control.Name = "txtMobile"
        CType(control, IAttributeAccessor).SetAttribute("tabindex", "24")
        CType(control, IAttributeAccessor).SetAttribute("placeholder", "Mobile Number")
        CType(control, IAttributeAccessor).SetAttribute("style", "width: 90%; text-transform: uppercase;")
        CType(control, IAttributeAccessor).SetAttribute("autocomplete", "off")
        control.MaxLength = 20
        CType(control, IAttributeAccessor).SetAttribute("class", "NewText")
        CType(control, IAttributeAccessor).SetAttribute("pasteable", "")
        CType(control, IAttributeAccessor).SetAttribute("data-manname", "ptc_mobile")
        CType(control, IAttributeAccessor).SetAttribute("data-tab", "first")
        ' The onfocus script passes hdnMobileNoFormat.value to maskeditMobileNo. The bare name
        ' hdnMobileNoFormat resolves in the browser to the element with that id, so the hidden
        ' input from __BuildControlhdnMobileNoFormat must render with exactly that id. Changing
        ' its ID, or rendering it with a different client id, makes this expression fail each time
        ' the box gains focus.
        CType(control, IAttributeAccessor).SetAttribute("onfocus", "javascript:maskeditMobileNo(hdnMobileNoFormat.value)")
        result = control
        Return result
    End Function

    ''' <summary>
    ''' Hidden input stored in hdnMobileNoFormat. Its ID is the name the txtMobile onfocus script
    ''' refers to, so the two must be changed together.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlhdnMobileNoFormat() As HtmlInputHidden
        Dim result As HtmlInputHidden
        Dim control As HtmlInputHidden = New HtmlInputHidden()
        hdnMobileNoFormat = control
        control.TemplateControl = Me
        CType(control, IAttributeAccessor).SetAttribute("type", "hidden")
        control.ID = "hdnMobileNoFormat"
        result = control
        Return result
    End Function

    ''' <summary>
    ''' Nationality text box, tabindex 25, the highest in this file. It has a 40-character limit and
    ''' the data-manname Ptc_Nationality.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControltxtNationality() As HtmlInputText
        Dim result As HtmlInputText
        Dim control As HtmlInputText = New HtmlInputText()
        txtNationality = control
        control.TemplateControl = Me
        CType(control, IAttributeAccessor).SetAttribute("type", "text")
        control.ID = "txtNationality"
        control.Name = "txtNationality"
        CType(control, IAttributeAccessor).SetAttribute("tabindex", "25")
        CType(control, IAttributeAccessor).SetAttribute("placeholder", "Nationality")
        CType(control, IAttributeAccessor).SetAttribute("style", "width: 90%; text-transform: uppercase;")
        CType(control, IAttributeAccessor).SetAttribute("autocomplete", "off")
        control.MaxLength = 40
        CType(control, IAttributeAccessor).SetAttribute("class", "NewText")
        CType(control, IAttributeAccessor).SetAttribute("data-manname", "Ptc_Nationality")
        CType(control, IAttributeAccessor).SetAttribute("data-tab", "first")
        result = control
        Return result
    End Function

    ''' <summary>
    ''' Hidden partner for txtNationality, stored in hidNationality.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlhidNationality() As HtmlInputHidden
        Dim result As HtmlInputHidden
        Dim control As HtmlInputHidden = New HtmlInputHidden()
        hidNationality = control
        control.TemplateControl = Me
        control.ID = "hidNationality"
        CType(control, IAttributeAccessor).SetAttribute("type", "hidden")
        result = control
        Return result
    End Function

    ''' <summary>
    ''' Builds a label stored in lblEmirates that contains the text "Emirates ID". Unlike lblState,
    ''' it has no inline style.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControllblEmirates() As HtmlGenericControl
        Dim result As HtmlGenericControl
        Dim control As HtmlGenericControl = New HtmlGenericControl("label")
        lblEmirates = control
        control.TemplateControl = Me
        control.ID = "lblEmirates"
        Dim parser As IParserAccessor = control
        parser.AddParsedSubObject(New LiteralControl("Emirates ID"))
        result = control
        Return result
    End Function
End Class
End Namespace
