Imports System.Web.UI
Imports System.Web.UI.HtmlControls
Imports System.Web.UI.WebControls

Namespace ASP
Partial Public Class op_patientediting_aspx
    Inherits Global.OP_PatientEditing

    ''' <summary>
    ''' Builds an education text box stored in txtPtEducation, with a 100-character limit, the
    ''' longest in this set. It has no data-manname or data-tab attribute, unlike the relative and
    ''' address boxes that follow, so browser code that selects fields by those attributes does not
    ''' find it.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControltxtPtEducation() As HtmlInputText
        Dim result As HtmlInputText
        Dim ctrl As New HtmlInputText()
        ' The field is set right after the control is created, as in every builder in this file.
        ' Page code that later changes txtPtEducation therefore changes the same object the caller
        ' inserts into the control tree.
        txtPtEducation = ctrl
        CType(ctrl, IAttributeAccessor).SetAttribute("type", "text")
        ctrl.ID = "txtPtEducation"
        CType(ctrl, IAttributeAccessor).SetAttribute("tabindex", "95")
        ctrl.Name = "txtPtEducation"
        ctrl.MaxLength = 100
        CType(ctrl, IAttributeAccessor).SetAttribute("style", "width:90%")
        CType(ctrl, IAttributeAccessor).SetAttribute("autocomplete", "off")
        CType(ctrl, IAttributeAccessor).SetAttribute("placeholder", "Qualification")
        CType(ctrl, IAttributeAccessor).SetAttribute("class", "NewText")
        result = ctrl
        Return result
    End Function

    ''' <summary>
    ''' Second education box, stored in txtSpEducation. It matches the first except for its ID,
    ''' tabindex 96 and a style string ending in a semicolon, and it shows the same "Qualification"
    ''' placeholder.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControltxtSpEducation() As HtmlInputText
        Dim result As HtmlInputText
        Dim ctrl As New HtmlInputText()
        txtSpEducation = ctrl
        CType(ctrl, IAttributeAccessor).SetAttribute("type", "text")
        ctrl.ID = "txtSpEducation"
        CType(ctrl, IAttributeAccessor).SetAttribute("tabindex", "96")
        ctrl.Name = "txtSpEducation"
        ctrl.MaxLength = 100
        CType(ctrl, IAttributeAccessor).SetAttribute("style", "width: 90%;")
        CType(ctrl, IAttributeAccessor).SetAttribute("autocomplete", "off")
        CType(ctrl, IAttributeAccessor).SetAttribute("placeholder", "Qualification")
        CType(ctrl, IAttributeAccessor).SetAttribute("class", "NewText")
        result = ctrl
        Return result
    End Function

    ''' <summary>
    ''' Relative name box, tabindex 97, 40 characters, shown upper case. Its class value "NewText
    ''' PersonelRight" gives the element two CSS classes. Its data-tab is "second", whereas the
    ''' region and nationality fields carry "first".
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControltxtRelativeName() As HtmlInputText
        Dim result As HtmlInputText
        Dim ctrl As New HtmlInputText()
        txtRelativeName = ctrl
        CType(ctrl, IAttributeAccessor).SetAttribute("type", "text")
        ctrl.ID = "txtRelativeName"
        CType(ctrl, IAttributeAccessor).SetAttribute("tabindex", "97")
        ctrl.Name = "txtRelativeName"
        CType(ctrl, IAttributeAccessor).SetAttribute("style", "text-transform: uppercase;")
        ctrl.MaxLength = 40
        CType(ctrl, IAttributeAccessor).SetAttribute("autocomplete", "off")
        CType(ctrl, IAttributeAccessor).SetAttribute("placeholder", "Relative Name")
        CType(ctrl, IAttributeAccessor).SetAttribute("class", "NewText PersonelRight")
        CType(ctrl, IAttributeAccessor).SetAttribute("data-manname", "Ptc_Relation")
        CType(ctrl, IAttributeAccessor).SetAttribute("data-tab", "second")
        result = ctrl
        Return result
    End Function

    ''' <summary>
    ''' Placeholder option with only Text set. ListItem.Value falls back to Text when no value was
    ''' assigned, so this option posts "--Select--" as its value. A check for "no gender chosen"
    ''' must compare against that string or against SelectedIndex 0.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control44() As ListItem
        Dim result As ListItem
        Dim item As New ListItem()
        item.Text = "--Select--"
        result = item
        Return result
    End Function

    ''' <summary>
    ''' Option with value "M" and text "Male". The value is what the select posts and what
    ''' SelectedValue returns when this option is chosen.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control45() As ListItem
        Dim result As ListItem
        Dim item As New ListItem()
        item.Value = "M"
        item.Text = "Male"
        result = item
        Return result
    End Function

    ''' <summary>
    ''' Option with value "F" and text "Female".
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control46() As ListItem
        Dim result As ListItem
        Dim item As New ListItem()
        item.Value = "F"
        item.Text = "Female"
        result = item
        Return result
    End Function

    ''' <summary>
    ''' Option with value "T" and text "Transgender".
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control47() As ListItem
        Dim result As ListItem
        Dim item As New ListItem()
        item.Value = "T"
        item.Text = "Transgender"
        result = item
        Return result
    End Function

    ''' <summary>
    ''' Option with value "O" and text "Others".
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control48() As ListItem
        Dim result As ListItem
        Dim item As New ListItem()
        item.Value = "O"
        item.Text = "Others"
        result = item
        Return result
    End Function

    ''' <summary>
    ''' Appends the five options in call order, giving indexes 0 "--Select--", 1 M, 2 F, 3 T, 4 O. A
    ''' DropDownList with nothing selected shows index 0, so the placeholder is the default.
    ''' Inserting an option ahead of it would change that default.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()>
    Private Sub __BuildControl__control43(ByVal __ctrl As ListItemCollection)
        Dim item1 As ListItem = __BuildControl__control44()
        __ctrl.Add(item1)
        Dim item2 As ListItem = __BuildControl__control45()
        __ctrl.Add(item2)
        Dim item3 As ListItem = __BuildControl__control46()
        __ctrl.Add(item3)
        Dim item4 As ListItem = __BuildControl__control47()
        __ctrl.Add(item4)
        Dim item5 As ListItem = __BuildControl__control48()
        __ctrl.Add(item5)
    End Sub

    ''' <summary>
    ''' Builds the relative gender DropDownList stored in cmbRelativeGender. ApplyStyleSheetSkin
    ''' runs first so any stylesheet-theme skin is applied before the explicit settings below, which
    ''' then take precedence. TabIndex 98 is a WebControl property rendered as tabindex. The options
    ''' are filled last through __BuildControl__control43.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlcmbRelativeGender() As DropDownList
        Dim result As DropDownList
        Dim ctrl As New DropDownList()
        cmbRelativeGender = ctrl
        ctrl.ApplyStyleSheetSkin(Me)
        CType(ctrl, IAttributeAccessor).SetAttribute("name", "cmbRelativeGender")
        ' size 1 makes the select render as a single-line drop-down rather than a multi-row list
        ' box.
        CType(ctrl, IAttributeAccessor).SetAttribute("size", "1")
        ctrl.TabIndex = CShort(98)
        ctrl.ID = "cmbRelativeGender"
        CType(ctrl, IAttributeAccessor).SetAttribute("Style", "width: 100px;")
        CType(ctrl, IAttributeAccessor).SetAttribute("data-manname", "Ptc_Relsex")
        CType(ctrl, IAttributeAccessor).SetAttribute("data-tab", "second")
        __BuildControl__control43(ctrl.Items)
        result = ctrl
        Return result
    End Function

    ''' <summary>
    ''' Relative age box, tabindex 99. MaxLength 3 allows at most three characters, for example 105.
    ''' The onkeypress attribute returns the result of NumbersOnly(event), and a false return from
    ''' an onkeypress handler cancels that keystroke in the browser.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControltxtRelativeAge() As HtmlInputText
        Dim result As HtmlInputText
        Dim ctrl As New HtmlInputText()
        txtRelativeAge = ctrl
        CType(ctrl, IAttributeAccessor).SetAttribute("type", "text")
        ctrl.ID = "txtRelativeAge"
        CType(ctrl, IAttributeAccessor).SetAttribute("tabindex", "99")
        ctrl.Name = "txtRelativeAge"
        ctrl.MaxLength = 3
        CType(ctrl, IAttributeAccessor).SetAttribute("style", "width: 22%;")
        CType(ctrl, IAttributeAccessor).SetAttribute("autocomplete", "off")
        CType(ctrl, IAttributeAccessor).SetAttribute("onkeypress", "return NumbersOnly(event);")
        CType(ctrl, IAttributeAccessor).SetAttribute("placeholder", "Relative Age")
        CType(ctrl, IAttributeAccessor).SetAttribute("class", "NewText")
        CType(ctrl, IAttributeAccessor).SetAttribute("data-manname", "Ptc_Relage")
        CType(ctrl, IAttributeAccessor).SetAttribute("data-tab", "second")
        result = ctrl
        Return result
    End Function

    ''' <summary>
    ''' Relative phone box, tabindex 100, up to 30 characters. It uses the same NumbersOnly keypress
    ''' filter as the age box, and its data-manname is Ptc_Kincontactno.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControltxtRelativePhone() As HtmlInputText
        Dim result As HtmlInputText
        Dim ctrl As New HtmlInputText()
        txtRelativePhone = ctrl
        CType(ctrl, IAttributeAccessor).SetAttribute("type", "text")
        ctrl.ID = "txtRelativePhone"
        CType(ctrl, IAttributeAccessor).SetAttribute("tabindex", "100")
        ctrl.Name = "txtRelativePhone"
        ctrl.MaxLength = 30
        CType(ctrl, IAttributeAccessor).SetAttribute("autocomplete", "off")
        CType(ctrl, IAttributeAccessor).SetAttribute("onkeypress", "return NumbersOnly(event);")
        CType(ctrl, IAttributeAccessor).SetAttribute("placeholder", "Relative Phone")
        CType(ctrl, IAttributeAccessor).SetAttribute("class", "NewText PersonelRight")
        CType(ctrl, IAttributeAccessor).SetAttribute("data-manname", "Ptc_Kincontactno")
        CType(ctrl, IAttributeAccessor).SetAttribute("data-tab", "second")
        result = ctrl
        Return result
    End Function

    ''' <summary>
    ''' Relationship text box, tabindex 101, shown upper case and paired with hidRelation below. Its
    ''' data-manname is Re_Code.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControltxtRelation() As HtmlInputText
        Dim result As HtmlInputText
        Dim ctrl As New HtmlInputText()
        txtRelation = ctrl
        CType(ctrl, IAttributeAccessor).SetAttribute("type", "text")
        ctrl.ID = "txtRelation"
        CType(ctrl, IAttributeAccessor).SetAttribute("tabindex", "101")
        ctrl.Name = "txtRelation"
        CType(ctrl, IAttributeAccessor).SetAttribute("placeholder", "Relationship")
        CType(ctrl, IAttributeAccessor).SetAttribute("style", "text-transform:uppercase")
        CType(ctrl, IAttributeAccessor).SetAttribute("autocomplete", "off")
        ctrl.MaxLength = 30
        CType(ctrl, IAttributeAccessor).SetAttribute("class", "NewText PersonelRight")
        CType(ctrl, IAttributeAccessor).SetAttribute("data-manname", "Re_Code")
        CType(ctrl, IAttributeAccessor).SetAttribute("data-tab", "second")
        result = ctrl
        Return result
    End Function

    ''' <summary>
    ''' Hidden partner for txtRelation, stored in hidRelation and returned by itself for the caller
    ''' to place.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlhidRelation() As HtmlInputHidden
        Dim result As HtmlInputHidden
        Dim ctrl As New HtmlInputHidden()
        hidRelation = ctrl
        ctrl.ID = "hidRelation"
        CType(ctrl, IAttributeAccessor).SetAttribute("type", "hidden")
        result = ctrl
        Return result
    End Function

    ''' <summary>
    ''' First address line, tabindex 102, 40 characters, shown upper case. Neither it nor txtPrAdd2
    ''' has data-manname or data-tab; only the third and fourth lines carry them.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControltxtPrAdd1() As HtmlInputText
        Dim result As HtmlInputText
        Dim ctrl As New HtmlInputText()
        txtPrAdd1 = ctrl
        CType(ctrl, IAttributeAccessor).SetAttribute("type", "text")
        ctrl.ID = "txtPrAdd1"
        CType(ctrl, IAttributeAccessor).SetAttribute("tabindex", "102")
        ctrl.Name = "txtPrAdd1"
        CType(ctrl, IAttributeAccessor).SetAttribute("style", "text-transform: uppercase;")
        ctrl.MaxLength = 40
        CType(ctrl, IAttributeAccessor).SetAttribute("placeholder", "Address")
        CType(ctrl, IAttributeAccessor).SetAttribute("class", "NewText PersonelRight")
        CType(ctrl, IAttributeAccessor).SetAttribute("autocomplete", "off")
        result = ctrl
        Return result
    End Function

    ''' <summary>
    ''' Builds the Copy Address CheckBox stored in chkCopy, applying any stylesheet skin before its
    ''' own settings. The leading space in Text separates the caption from the box in the rendered
    ''' label. TabIndex 103 is also given to txtPrAdd2; browsers visit equal tabindex values in
    ''' document order, so their order in the markup decides which is focused first.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlchkCopy() As CheckBox
        Dim result As CheckBox
        Dim ctrl As New CheckBox()
        chkCopy = ctrl
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.ID = "chkCopy"
        ctrl.Text = " Copy Address"
        ctrl.TabIndex = CShort(103)
        result = ctrl
        Return result
    End Function

    ''' <summary>
    ''' Second address line, tabindex 103, with the same limit, styling and classes as the first.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControltxtPrAdd2() As HtmlInputText
        Dim result As HtmlInputText
        Dim ctrl As New HtmlInputText()
        txtPrAdd2 = ctrl
        CType(ctrl, IAttributeAccessor).SetAttribute("type", "text")
        ctrl.ID = "txtPrAdd2"
        CType(ctrl, IAttributeAccessor).SetAttribute("tabindex", "103")
        ctrl.Name = "txtPrAdd2"
        CType(ctrl, IAttributeAccessor).SetAttribute("style", "text-transform: uppercase;")
        ctrl.MaxLength = 40
        CType(ctrl, IAttributeAccessor).SetAttribute("autocomplete", "off")
        CType(ctrl, IAttributeAccessor).SetAttribute("placeholder", "Address")
        CType(ctrl, IAttributeAccessor).SetAttribute("class", "NewText PersonelRight")
        result = ctrl
        Return result
    End Function

    ''' <summary>
    ''' Third address line, tabindex 104, with data-manname Ptc_Pradd3 and data-tab "second".
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControltxtPrAdd3() As HtmlInputText
        Dim result As HtmlInputText
        Dim ctrl As New HtmlInputText()
        txtPrAdd3 = ctrl
        CType(ctrl, IAttributeAccessor).SetAttribute("type", "text")
        ctrl.ID = "txtPrAdd3"
        CType(ctrl, IAttributeAccessor).SetAttribute("tabindex", "104")
        ctrl.Name = "txtPrAdd3"
        CType(ctrl, IAttributeAccessor).SetAttribute("style", "text-transform: uppercase;")
        ctrl.MaxLength = 40
        CType(ctrl, IAttributeAccessor).SetAttribute("autocomplete", "off")
        CType(ctrl, IAttributeAccessor).SetAttribute("placeholder", "Address")
        CType(ctrl, IAttributeAccessor).SetAttribute("class", "NewText PersonelRight")
        CType(ctrl, IAttributeAccessor).SetAttribute("data-manname", "Ptc_Pradd3")
        CType(ctrl, IAttributeAccessor).SetAttribute("data-tab", "second")
        result = ctrl
        Return result
    End Function

    ''' <summary>
    ''' Fourth address line, tabindex 105, with data-manname Ptc_PrAdd5 and data-tab "second".
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControltxtPrAdd4() As HtmlInputText
        Dim result As HtmlInputText
        Dim ctrl As New HtmlInputText()
        txtPrAdd4 = ctrl
        CType(ctrl, IAttributeAccessor).SetAttribute("type", "text")
        ctrl.ID = "txtPrAdd4"
        CType(ctrl, IAttributeAccessor).SetAttribute("tabindex", "105")
        ctrl.Name = "txtPrAdd4"
        CType(ctrl, IAttributeAccessor).SetAttribute("style", "text-transform: uppercase;")
        ctrl.MaxLength = 40
        CType(ctrl, IAttributeAccessor).SetAttribute("autocomplete", "off")
        CType(ctrl, IAttributeAccessor).SetAttribute("placeholder", "Address")
        CType(ctrl, IAttributeAccessor).SetAttribute("class", "NewText PersonelRight")
        CType(ctrl, IAttributeAccessor).SetAttribute("data-manname", "Ptc_PrAdd5")
        CType(ctrl, IAttributeAccessor).SetAttribute("data-tab", "second")
        result = ctrl
        Return result
    End Function

    ''' <summary>
    ''' Region box for this address, tabindex 106, 40% wide. It is limited to 30 characters, where
    ''' txtRegion allows 40, and is paired with hidPrRegion.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControltxtPrRegion() As HtmlInputText
        Dim result As HtmlInputText
        Dim ctrl As New HtmlInputText()
        txtPrRegion = ctrl
        CType(ctrl, IAttributeAccessor).SetAttribute("type", "text")
        ctrl.ID = "txtPrRegion"
        CType(ctrl, IAttributeAccessor).SetAttribute("tabindex", "106")
        ctrl.Name = "txtPrRegion"
        ctrl.MaxLength = 30
        CType(ctrl, IAttributeAccessor).SetAttribute("style", "width: 40%;")
        CType(ctrl, IAttributeAccessor).SetAttribute("autocomplete", "off")
        CType(ctrl, IAttributeAccessor).SetAttribute("placeholder", "Region")
        CType(ctrl, IAttributeAccessor).SetAttribute("class", "NewText")
        CType(ctrl, IAttributeAccessor).SetAttribute("data-manname", "Ptc_Prrgcode")
        CType(ctrl, IAttributeAccessor).SetAttribute("data-tab", "second")
        result = ctrl
        Return result
    End Function

    ''' <summary>
    ''' Hidden partner for txtPrRegion, stored in hidPrRegion.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlhidPrRegion() As HtmlInputHidden
        Dim result As HtmlInputHidden
        Dim ctrl As New HtmlInputHidden()
        hidPrRegion = ctrl
        ctrl.ID = "hidPrRegion"
        CType(ctrl, IAttributeAccessor).SetAttribute("type", "hidden")
        result = ctrl
        Return result
    End Function

    ''' <summary>
    ''' Pincode box, tabindex 107, filtered through NumbersOnly on each keypress. It allows 20
    ''' characters, where txtPin allows 6. Its class PersonelRight2 differs from the PersonelRight
    ''' used on the address lines.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControltxtPrPincode() As HtmlInputText
        Dim result As HtmlInputText
        Dim ctrl As New HtmlInputText()
        txtPrPincode = ctrl
        CType(ctrl, IAttributeAccessor).SetAttribute("type", "text")
        ctrl.ID = "txtPrPincode"
        CType(ctrl, IAttributeAccessor).SetAttribute("tabindex", "107")
        ctrl.Name = "txtPrPincode"
        ctrl.MaxLength = 20
        CType(ctrl, IAttributeAccessor).SetAttribute("autocomplete", "off")
        CType(ctrl, IAttributeAccessor).SetAttribute("onkeypress", "return NumbersOnly(event);")
        CType(ctrl, IAttributeAccessor).SetAttribute("placeholder", "Pincode")
        CType(ctrl, IAttributeAccessor).SetAttribute("class", "NewText PersonelRight2")
        CType(ctrl, IAttributeAccessor).SetAttribute("data-manname", "Ptc_Prpin")
        CType(ctrl, IAttributeAccessor).SetAttribute("data-tab", "second")
        result = ctrl
        Return result
    End Function

    ''' <summary>
    ''' Taluk/PO box, tabindex 108, 30 characters, 40% wide, paired with hidPrTaluk.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControltxtPrTaluk() As HtmlInputText
        Dim result As HtmlInputText
        Dim ctrl As New HtmlInputText()
        txtPrTaluk = ctrl
        CType(ctrl, IAttributeAccessor).SetAttribute("type", "text")
        ctrl.ID = "txtPrTaluk"
        CType(ctrl, IAttributeAccessor).SetAttribute("tabindex", "108")
        ctrl.Name = "txtPrTaluk"
        ctrl.MaxLength = 30
        CType(ctrl, IAttributeAccessor).SetAttribute("style", "width: 40%;")
        CType(ctrl, IAttributeAccessor).SetAttribute("autocomplete", "off")
        CType(ctrl, IAttributeAccessor).SetAttribute("placeholder", "Taluk/PO")
        CType(ctrl, IAttributeAccessor).SetAttribute("class", "NewText")
        CType(ctrl, IAttributeAccessor).SetAttribute("data-manname", "Ptc_Prtkcode")
        CType(ctrl, IAttributeAccessor).SetAttribute("data-tab", "second")
        result = ctrl
        Return result
    End Function

    ''' <summary>
    ''' Hidden partner for txtPrTaluk, stored in hidPrTaluk.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlhidPrTaluk() As HtmlInputHidden
        Dim result As HtmlInputHidden
        Dim ctrl As New HtmlInputHidden()
        hidPrTaluk = ctrl
        ctrl.ID = "hidPrTaluk"
        CType(ctrl, IAttributeAccessor).SetAttribute("type", "hidden")
        result = ctrl
        Return result
    End Function

    ''' <summary>
    ''' District box, tabindex 109, 30 characters, with classes NewText and PersonelRight2, paired
    ''' with hidPrDistrict.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControltxtPrDistrict() As HtmlInputText
        Dim result As HtmlInputText
        Dim ctrl As New HtmlInputText()
        txtPrDistrict = ctrl
        CType(ctrl, IAttributeAccessor).SetAttribute("type", "text")
        ctrl.ID = "txtPrDistrict"
        CType(ctrl, IAttributeAccessor).SetAttribute("tabindex", "109")
        ctrl.Name = "txtPrDistrict"
        ctrl.MaxLength = 30
        CType(ctrl, IAttributeAccessor).SetAttribute("autocomplete", "off")
        CType(ctrl, IAttributeAccessor).SetAttribute("placeholder", "District")
        CType(ctrl, IAttributeAccessor).SetAttribute("class", "NewText PersonelRight2")
        CType(ctrl, IAttributeAccessor).SetAttribute("data-manname", "Ptc_Prdtcode")
        CType(ctrl, IAttributeAccessor).SetAttribute("data-tab", "second")
        result = ctrl
        Return result
    End Function

    ''' <summary>
    ''' Hidden partner for txtPrDistrict, stored in hidPrDistrict.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlhidPrDistrict() As HtmlInputHidden
        Dim result As HtmlInputHidden
        Dim ctrl As New HtmlInputHidden()
        hidPrDistrict = ctrl
        ctrl.ID = "hidPrDistrict"
        CType(ctrl, IAttributeAccessor).SetAttribute("type", "hidden")
        result = ctrl
        Return result
    End Function

    ''' <summary>
    ''' Label stored in lblPrState, with the text "State" and the same float-left style as lblState.
    ''' Unlike lblState, it is not given a TemplateControl.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControllblPrState() As HtmlGenericControl
        Dim result As HtmlGenericControl
        Dim ctrl As New HtmlGenericControl("label")
        lblPrState = ctrl
        ctrl.ID = "lblPrState"
        CType(ctrl, IAttributeAccessor).SetAttribute("style", "float: left; padding: 2px")
        Dim parser As IParserAccessor = ctrl
        parser.AddParsedSubObject(New LiteralControl("State"))
        result = ctrl
        Return result
    End Function

    ''' <summary>
    ''' State box for this address, tabindex 110, 30 characters, 40% wide, paired with hidPrState.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControltxtPrState() As HtmlInputText
        Dim result As HtmlInputText
        Dim ctrl As New HtmlInputText()
        txtPrState = ctrl
        CType(ctrl, IAttributeAccessor).SetAttribute("type", "text")
        ctrl.ID = "txtPrState"
        CType(ctrl, IAttributeAccessor).SetAttribute("tabindex", "110")
        ctrl.Name = "txtPrState"
        ctrl.MaxLength = 30
        CType(ctrl, IAttributeAccessor).SetAttribute("style", "width: 40%;")
        CType(ctrl, IAttributeAccessor).SetAttribute("autocomplete", "off")
        CType(ctrl, IAttributeAccessor).SetAttribute("placeholder", "State")
        CType(ctrl, IAttributeAccessor).SetAttribute("class", "NewText")
        CType(ctrl, IAttributeAccessor).SetAttribute("data-manname", "Ptc_Prstcode")
        CType(ctrl, IAttributeAccessor).SetAttribute("data-tab", "second")
        result = ctrl
        Return result
    End Function

    ''' <summary>
    ''' Hidden partner for txtPrState, stored in hidPrState.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlhidPrState() As HtmlInputHidden
        Dim result As HtmlInputHidden
        Dim ctrl As New HtmlInputHidden()
        hidPrState = ctrl
        ctrl.ID = "hidPrState"
        CType(ctrl, IAttributeAccessor).SetAttribute("type", "hidden")
        result = ctrl
        Return result
    End Function

    ''' <summary>
    ''' Label stored in lblPrPhone with the text "Phone". It has padding but no float, so it stays
    ''' in normal flow.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControllblPrPhone() As HtmlGenericControl
        Dim result As HtmlGenericControl
        Dim ctrl As New HtmlGenericControl("label")
        lblPrPhone = ctrl
        ctrl.ID = "lblPrPhone"
        CType(ctrl, IAttributeAccessor).SetAttribute("style", "padding: 2px")
        Dim parser As IParserAccessor = ctrl
        parser.AddParsedSubObject(New LiteralControl("Phone"))
        result = ctrl
        Return result
    End Function

    ''' <summary>
    ''' Phone box, tabindex 111, the last in the 95–111 run of this file. It takes 20 characters
    ''' with NumbersOnly keypress filtering, and its data-manname is Ptc_Prphone.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControltxtPrPhone() As HtmlInputText
        Dim result As HtmlInputText
        Dim ctrl As New HtmlInputText()
        txtPrPhone = ctrl
        CType(ctrl, IAttributeAccessor).SetAttribute("type", "text")
        ctrl.ID = "txtPrPhone"
        CType(ctrl, IAttributeAccessor).SetAttribute("tabindex", "111")
        ctrl.Name = "txtPrPhone"
        ctrl.MaxLength = 20
        CType(ctrl, IAttributeAccessor).SetAttribute("autocomplete", "off")
        CType(ctrl, IAttributeAccessor).SetAttribute("onkeypress", "return NumbersOnly(event);")
        CType(ctrl, IAttributeAccessor).SetAttribute("placeholder", "Phone")
        CType(ctrl, IAttributeAccessor).SetAttribute("class", "NewText PersonelRight2")
        CType(ctrl, IAttributeAccessor).SetAttribute("data-manname", "Ptc_Prphone")
        CType(ctrl, IAttributeAccessor).SetAttribute("data-tab", "second")
        result = ctrl
        Return result
    End Function

End Class
End Namespace
