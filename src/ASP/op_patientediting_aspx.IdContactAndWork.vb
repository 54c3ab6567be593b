Option Strict On
Option Explicit On

Imports System.Web.UI
Imports System.Web.UI.HtmlControls
Imports System.Web.UI.WebControls

Namespace ASP
Partial Public Class op_patientediting_aspx
    Inherits Global.OP_PatientEditing

    ''' <summary>
    ''' Builds the national ID box and stores it in txtEmiratesID. It takes tab index 26, the lowest
    ''' of the first-tab indexes 26 through 39 set in this file, and the following controls count up
    ''' from it one by one. Inserting a field into this run means renumbering everything after it,
    ''' or keyboard order jumps. MaxLength 50 renders as a maxlength attribute, which the browser
    ''' applies while the user types.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControltxtEmiratesID() As HtmlInputText
        Dim result As HtmlInputText
        Dim ctrl As HtmlInputText = New HtmlInputText()
        txtEmiratesID = ctrl
        ctrl.TemplateControl = Me
        CType(ctrl, IAttributeAccessor).SetAttribute("type", "text")
        ctrl.ID = "txtEmiratesID"
        CType(ctrl, IAttributeAccessor).SetAttribute("tabindex", "26")
        ctrl.Name = "txtEmiratesID"
        CType(ctrl, IAttributeAccessor).SetAttribute("placeholder", "National ID")
        CType(ctrl, IAttributeAccessor).SetAttribute("style", "width: 90%")
        CType(ctrl, IAttributeAccessor).SetAttribute("autocomplete", "off")
        ctrl.MaxLength = 50
        CType(ctrl, IAttributeAccessor).SetAttribute("class", "NewText")
        ' On focus, the handler passes the current value of the hidden hdnNationalIdFormat input
        ' to maskedit. The mask therefore depends on whatever was put into that hidden field
        ' before the user enters the box.
        CType(ctrl, IAttributeAccessor).SetAttribute("onfocus", "javascript:maskedit(hdnNationalIdFormat.value)")
        ' The bare "pasteable" attribute renders with an empty value, so only its presence can be
        ' seen by script or CSS.
        CType(ctrl, IAttributeAccessor).SetAttribute("pasteable", "")
        ' The data-manname and data-tab attributes are rendered verbatim. Here they tag the box
        ' with the key "Ptc_Civilcardno" and the tab "first", for script or styles that select
        ' elements by those attributes.
        CType(ctrl, IAttributeAccessor).SetAttribute("data-manname", "Ptc_Civilcardno")
        CType(ctrl, IAttributeAccessor).SetAttribute("data-tab", "first")
        result = ctrl
        Return result
    End Function

    ''' <summary>
    ''' The hidden inputs hidEIDsessionid, hidEIDpath and hidEIDAimgpath are created with no value
    ''' and start empty on the first request. As HtmlInputHidden controls, they post back whatever
    ''' script or page code writes into them, and that value is restored into Value on postback.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlhidEIDsessionid() As HtmlInputHidden
        Dim result As HtmlInputHidden
        Dim ctrl As HtmlInputHidden = New HtmlInputHidden()
        hidEIDsessionid = ctrl
        ctrl.TemplateControl = Me
        ctrl.ID = "hidEIDsessionid"
        CType(ctrl, IAttributeAccessor).SetAttribute("type", "hidden")
        result = ctrl
        Return result
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlhidEIDpath() As HtmlInputHidden
        Dim result As HtmlInputHidden
        Dim ctrl As HtmlInputHidden = New HtmlInputHidden()
        hidEIDpath = ctrl
        ctrl.TemplateControl = Me
        ctrl.ID = "hidEIDpath"
        CType(ctrl, IAttributeAccessor).SetAttribute("type", "hidden")
        result = ctrl
        Return result
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlhidEIDAimgpath() As HtmlInputHidden
        Dim result As HtmlInputHidden
        Dim ctrl As HtmlInputHidden = New HtmlInputHidden()
        hidEIDAimgpath = ctrl
        ctrl.TemplateControl = Me
        ctrl.ID = "hidEIDAimgpath"
        CType(ctrl, IAttributeAccessor).SetAttribute("type", "hidden")
        result = ctrl
        Return result
    End Function

    ''' <summary>
    ''' Hidden input that holds the format passed to maskedit by txtEmiratesID's onfocus handler. No
    ''' value is assigned in this method.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlhdnNationalIdFormat() As HtmlInputHidden
        Dim result As HtmlInputHidden
        Dim ctrl As HtmlInputHidden = New HtmlInputHidden()
        hdnNationalIdFormat = ctrl
        ctrl.TemplateControl = Me
        CType(ctrl, IAttributeAccessor).SetAttribute("type", "hidden")
        ctrl.ID = "hdnNationalIdFormat"
        result = ctrl
        Return result
    End Function

    ''' <summary>
    ''' Builds btEIDAimg as a "Select" button hidden with display:none. With type "button" it does
    ''' not submit the form, and while hidden a user cannot click it.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlbtEIDAimg() As HtmlInputButton
        Dim result As HtmlInputButton
        Dim ctrl As HtmlInputButton = New HtmlInputButton()
        btEIDAimg = ctrl
        ctrl.TemplateControl = Me
        CType(ctrl, IAttributeAccessor).SetAttribute("type", "button")
        ctrl.ID = "btEIDAimg"
        ctrl.Value = "Select"
        CType(ctrl, IAttributeAccessor).SetAttribute("class", "NewButton")
        CType(ctrl, IAttributeAccessor).SetAttribute("style", "display: none")
        result = ctrl
        Return result
    End Function

    ''' <summary>
    ''' A server-side &lt;label&gt; whose only child is the literal text "Home Phone". Because it
    ''' has an ID and is stored in lblresno, page code can change or hide it at run time.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControllblresno() As HtmlGenericControl
        Dim result As HtmlGenericControl
        Dim ctrl As HtmlGenericControl = New HtmlGenericControl("label")
        lblresno = ctrl
        ctrl.TemplateControl = Me
        ctrl.ID = "lblresno"
        Dim parser As IParserAccessor = ctrl
        parser.AddParsedSubObject(New LiteralControl("Home Phone"))
        result = ctrl
        Return result
    End Function

    ''' <summary>
    ''' Builds the home phone box at tab 27 with a 40-character limit. The onkeypress handler
    ''' returns the result of NumbersOnly(event), and an inline handler that returns false cancels
    ''' the keystroke, so that function decides which keys get through. Pasting is not a keypress,
    ''' so pasted text skips this filter. The uppercase text-transform only changes the display; the
    ''' posted value keeps the case the user typed.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControltxtHomePhone() As HtmlInputText
        Dim result As HtmlInputText
        Dim ctrl As HtmlInputText = New HtmlInputText()
        txtHomePhone = ctrl
        ctrl.TemplateControl = Me
        CType(ctrl, IAttributeAccessor).SetAttribute("type", "text")
        ctrl.ID = "txtHomePhone"
        ctrl.Name = "txtHomePhone"
        CType(ctrl, IAttributeAccessor).SetAttribute("tabindex", "27")
        CType(ctrl, IAttributeAccessor).SetAttribute("placeholder", "Resident Number")
        CType(ctrl, IAttributeAccessor).SetAttribute("style", "width: 90%; text-transform: uppercase;")
        CType(ctrl, IAttributeAccessor).SetAttribute("autocomplete", "off")
        ctrl.MaxLength = 40
        CType(ctrl, IAttributeAccessor).SetAttribute("onkeypress", "return NumbersOnly(event);")
        CType(ctrl, IAttributeAccessor).SetAttribute("class", "NewText")
        CType(ctrl, IAttributeAccessor).SetAttribute("data-manname", "Ptc_Lophone")
        CType(ctrl, IAttributeAccessor).SetAttribute("data-tab", "first")
        result = ctrl
        Return result
    End Function

    ''' <summary>
    ''' Builds a Web Forms CheckBox at tab 28, placed before txtEmail. ApplyStyleSheetSkin runs
    ''' before the ID and other properties are set, so any stylesheet-theme skin supplies defaults
    ''' that the explicit values below override. TabIndex is a Short, so under Option Strict the
    ''' literal needs the S suffix.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlchkNAEmail() As CheckBox
        Dim result As CheckBox
        Dim ctrl As CheckBox = New CheckBox()
        chkNAEmail = ctrl
        ctrl.TemplateControl = Me
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.ID = "chkNAEmail"
        ctrl.Enabled = True
        ctrl.TabIndex = 28S
        result = ctrl
        Return result
    End Function

    ''' <summary>
    ''' Builds the email box at tab 29 with a 70-character limit. The lowercase text-transform is
    ''' for display only, and the posted value keeps the typed case, so code comparing it should not
    ''' assume lowercase. RegularExpressionValidator1 checks this box.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControltxtEmail() As HtmlInputText
        Dim result As HtmlInputText
        Dim ctrl As HtmlInputText = New HtmlInputText()
        txtEmail = ctrl
        ctrl.TemplateControl = Me
        CType(ctrl, IAttributeAccessor).SetAttribute("type", "text")
        ctrl.ID = "txtEmail"
        CType(ctrl, IAttributeAccessor).SetAttribute("tabindex", "29")
        ctrl.Name = "txtEmail"
        CType(ctrl, IAttributeAccessor).SetAttribute("placeholder", "yourmail@domain.com")
        CType(ctrl, IAttributeAccessor).SetAttribute("style", "width: 90%; text-transform: lowercase;")
        CType(ctrl, IAttributeAccessor).SetAttribute("autocomplete", "off")
        ctrl.MaxLength = 70
        CType(ctrl, IAttributeAccessor).SetAttribute("class", "NewText")
        CType(ctrl, IAttributeAccessor).SetAttribute("data-manname", "Ptc_Email")
        CType(ctrl, IAttributeAccessor).SetAttribute("data-tab", "first")
        result = ctrl
        Return result
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlRegularExpressionValidator1() As RegularExpressionValidator
        Dim result As RegularExpressionValidator
        Dim ctrl As RegularExpressionValidator = New RegularExpressionValidator()
        RegularExpressionValidator1 = ctrl
        ctrl.TemplateControl = Me
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.ID = "RegularExpressionValidator1"
        ctrl.Display = ValidatorDisplay.Dynamic
        ctrl.ErrorMessage = "Please Enter Valid Email"
        ' FromArgb(255, 51, 0) gives red 255, green 51 and blue 0, an orange-red colour for the
        ' error text.
        ctrl.ForeColor = System.Drawing.Color.FromArgb(255, 51, 0)
        ctrl.ControlToValidate = "txtEmail"
        ctrl.SetFocusOnError = True
        ctrl.ValidationExpression = "\w+([-+.']\w+)*@\w+([-.]\w+)*\.\w+([-.]\w+)*"
        result = ctrl
        Return result
    End Function

    ''' <summary>
    ''' Builds the fax box at tab 30 with a 40-character limit. Like the home phone box it is styled
    ''' uppercase for display only, but it has no key filter, so any characters can be typed.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControltxtFax() As HtmlInputText
        Dim result As HtmlInputText
        Dim ctrl As HtmlInputText = New HtmlInputText()
        txtFax = ctrl
        ctrl.TemplateControl = Me
        CType(ctrl, IAttributeAccessor).SetAttribute("type", "text")
        ctrl.ID = "txtFax"
        ctrl.Name = "txtFax"
        CType(ctrl, IAttributeAccessor).SetAttribute("tabindex", "30")
        CType(ctrl, IAttributeAccessor).SetAttribute("placeholder", "Fax Number")
        CType(ctrl, IAttributeAccessor).SetAttribute("style", "width: 90%; text-transform: uppercase;")
        CType(ctrl, IAttributeAccessor).SetAttribute("autocomplete", "off")
        ctrl.MaxLength = 40
        CType(ctrl, IAttributeAccessor).SetAttribute("class", "NewText")
        CType(ctrl, IAttributeAccessor).SetAttribute("data-manname", "Ptc_Fax")
        CType(ctrl, IAttributeAccessor).SetAttribute("data-tab", "first")
        result = ctrl
        Return result
    End Function

    ''' <summary>
    ''' Builds the service number box at tab 31. Its limit of 15 characters is the shortest among
    ''' the text boxes in this file.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControltxtService() As HtmlInputText
        Dim result As HtmlInputText
        Dim ctrl As HtmlInputText = New HtmlInputText()
        txtService = ctrl
        ctrl.TemplateControl = Me
        CType(ctrl, IAttributeAccessor).SetAttribute("type", "text")
        ctrl.ID = "txtService"
        ctrl.Name = "txtService"
        CType(ctrl, IAttributeAccessor).SetAttribute("tabindex", "31")
        CType(ctrl, IAttributeAccessor).SetAttribute("placeholder", "Service#")
        CType(ctrl, IAttributeAccessor).SetAttribute("style", "width: 90%; text-transform: uppercase;")
        CType(ctrl, IAttributeAccessor).SetAttribute("autocomplete", "off")
        ctrl.MaxLength = 15
        CType(ctrl, IAttributeAccessor).SetAttribute("class", "NewText")
        CType(ctrl, IAttributeAccessor).SetAttribute("data-manname", "ptc_servno")
        CType(ctrl, IAttributeAccessor).SetAttribute("data-tab", "first")
        result = ctrl
        Return result
    End Function

    ''' <summary>
    ''' Builds the scheme box at tab 32 with a 40-character limit. Unlike its neighbours it carries
    ''' no data-manname or data-tab attribute, so anything that selects fields by those attributes
    ''' passes over it. In the template it is followed by hidScheme.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControltxtScheme() As HtmlInputText
        Dim result As HtmlInputText
        Dim ctrl As HtmlInputText = New HtmlInputText()
        txtScheme = ctrl
        ctrl.TemplateControl = Me
        CType(ctrl, IAttributeAccessor).SetAttribute("type", "text")
        ctrl.ID = "txtScheme"
        ctrl.Name = "txtScheme"
        CType(ctrl, IAttributeAccessor).SetAttribute("tabindex", "32")
        CType(ctrl, IAttributeAccessor).SetAttribute("placeholder", "Scheme")
        CType(ctrl, IAttributeAccessor).SetAttribute("style", "width: 90%; text-transform: uppercase;")
        CType(ctrl, IAttributeAccessor).SetAttribute("autocomplete", "off")
        ctrl.MaxLength = 40
        CType(ctrl, IAttributeAccessor).SetAttribute("class", "NewText")
        result = ctrl
        Return result
    End Function

    ''' <summary>
    ''' Hidden input with no initial value. It is added right after txtScheme, and its value
    ''' round-trips on each postback.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlhidScheme() As HtmlInputHidden
        Dim result As HtmlInputHidden
        Dim ctrl As HtmlInputHidden = New HtmlInputHidden()
        hidScheme = ctrl
        ctrl.TemplateControl = Me
        ctrl.ID = "hidScheme"
        CType(ctrl, IAttributeAccessor).SetAttribute("type", "hidden")
        result = ctrl
        Return result
    End Function

    ''' <summary>
    ''' Builds the source-of-information box at tab 33, tagged "Is_Code". Its 150-character limit is
    ''' the longest in this file. hidSourceInfo is added directly after it in the template.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControltxtSourceInfo() As HtmlInputText
        Dim result As HtmlInputText
        Dim ctrl As HtmlInputText = New HtmlInputText()
        txtSourceInfo = ctrl
        ctrl.TemplateControl = Me
        CType(ctrl, IAttributeAccessor).SetAttribute("type", "text")
        ctrl.ID = "txtSourceInfo"
        CType(ctrl, IAttributeAccessor).SetAttribute("tabindex", "33")
        ctrl.Name = "txtSourceInfo"
        CType(ctrl, IAttributeAccessor).SetAttribute("placeholder", "Source of Information")
        CType(ctrl, IAttributeAccessor).SetAttribute("style", "width: 90%")
        CType(ctrl, IAttributeAccessor).SetAttribute("autocomplete", "off")
        ctrl.MaxLength = 150
        CType(ctrl, IAttributeAccessor).SetAttribute("class", "NewText")
        CType(ctrl, IAttributeAccessor).SetAttribute("data-manname", "Is_Code")
        CType(ctrl, IAttributeAccessor).SetAttribute("data-tab", "first")
        result = ctrl
        Return result
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlhidSourceInfo() As HtmlInputHidden
        Dim result As HtmlInputHidden
        Dim ctrl As HtmlInputHidden = New HtmlInputHidden()
        hidSourceInfo = ctrl
        ctrl.TemplateControl = Me
        ctrl.ID = "hidSourceInfo"
        CType(ctrl, IAttributeAccessor).SetAttribute("type", "hidden")
        result = ctrl
        Return result
    End Function

    ''' <summary>
    ''' Builds a plain HTML select, not a DropDownList, at tab 34. It is created with no options,
    ''' and none are added in this method, so with no options it posts no value.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlcmbvisastat() As HtmlSelect
        Dim result As HtmlSelect
        Dim ctrl As HtmlSelect = New HtmlSelect()
        cmbvisastat = ctrl
        ctrl.TemplateControl = Me
        ctrl.ID = "cmbvisastat"
        CType(ctrl, IAttributeAccessor).SetAttribute("tabindex", "34")
        CType(ctrl, IAttributeAccessor).SetAttribute("style", "width:91.5%")
        CType(ctrl, IAttributeAccessor).SetAttribute("data-manname", "Vt_Code")
        CType(ctrl, IAttributeAccessor).SetAttribute("data-tab", "first")
        result = ctrl
        Return result
    End Function

    ''' <summary>
    ''' Builds the patient-type DropDownList at tab 35, created without items. The skin is applied
    ''' first, as for the other Web Forms controls. AutoPostBack makes a change of selection post
    ''' the form back immediately. Inside UpdatePanel2, that postback is handled as a partial update
    ''' of the panel.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlcmbPatientType() As DropDownList
        Dim result As DropDownList
        Dim ctrl As DropDownList = New DropDownList()
        cmbPatientType = ctrl
        ctrl.TemplateControl = Me
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.ID = "cmbPatientType"
        CType(ctrl, IAttributeAccessor).SetAttribute("name", "cmbPatientType")
        CType(ctrl, IAttributeAccessor).SetAttribute("size", "1")
        ctrl.TabIndex = 35S
        CType(ctrl, IAttributeAccessor).SetAttribute("Style", "width: 93%;")
        ctrl.AutoPostBack = True
        result = ctrl
        Return result
    End Function

    ''' <summary>
    ''' The VVIP, VIP and none radio buttons share the GroupName "patientclass", so the browser
    ''' allows at most one of them to be checked. They take tab indexes 36 to 38, right after the
    ''' patient-type list. None of the three is set Checked here, so on first load no choice is
    ''' selected.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlradVVIP() As RadioButton
        Dim result As RadioButton
        Dim ctrl As RadioButton = New RadioButton()
        radVVIP = ctrl
        ctrl.TemplateControl = Me
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.ID = "radVVIP"
        ctrl.TabIndex = 36S
        ctrl.Text = "VVIP"
        ctrl.GroupName = "patientclass"
        result = ctrl
        Return result
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlradVIP() As RadioButton
        Dim result As RadioButton
        Dim ctrl As RadioButton = New RadioButton()
        radVIP = ctrl
        ctrl.TemplateControl = Me
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.ID = "radVIP"
        ctrl.TabIndex = 37S
        ctrl.Text = "VIP"
        ctrl.GroupName = "patientclass"
        result = ctrl
        Return result
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlradnone() As RadioButton
        Dim result As RadioButton
        Dim ctrl As RadioButton = New RadioButton()
        radnone = ctrl
        ctrl.TemplateControl = Me
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.ID = "radnone"
        ctrl.TabIndex = 38S
        ctrl.Text = "none"
        ctrl.GroupName = "patientclass"
        result = ctrl
        Return result
    End Function

    ''' <summary>
    ''' Builds the photo image with "../Img/nophoto.png" as its starting source, a path relative to
    ''' the page's folder. It is shown 70px high with padding and a grey border.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlimgPhoto() As HtmlImage
        Dim result As HtmlImage
        Dim ctrl As HtmlImage = New HtmlImage()
        imgPhoto = ctrl
        ctrl.TemplateControl = Me
        ctrl.Src = "../Img/nophoto.png"
        ctrl.ID = "imgPhoto"
        CType(ctrl, IAttributeAccessor).SetAttribute("class", "LGShadow LGBorder")
        CType(ctrl, IAttributeAccessor).SetAttribute("style", "padding: 4px; border-color: rgb(168, 168, 168); height: 70px;")
        result = ctrl
        Return result
    End Function

    ''' <summary>
    ''' Builds an anchor styled as a button with the text "Import Patient Data" and a tooltip from
    ''' Title. At tab 39 it is the last of the first-tab controls in this file. Its HRef is empty
    ''' and this method defines no click behaviour.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlEIDABtn() As HtmlAnchor
        Dim result As HtmlAnchor
        Dim ctrl As HtmlAnchor = New HtmlAnchor()
        EIDABtn = ctrl
        ctrl.TemplateControl = Me
        ctrl.ID = "EIDABtn"
        CType(ctrl, IAttributeAccessor).SetAttribute("class", "NewButton")
        ctrl.Title = "Import Patient Data from registration card reader"
        CType(ctrl, IAttributeAccessor).SetAttribute("style", "padding: 7px;margin-top: 4px;text-align: center;  display: inline-block;text-decoration:none; color:Black")
        ctrl.HRef = ""
        CType(ctrl, IAttributeAccessor).SetAttribute("tabindex", "39")
        Dim parser As IParserAccessor = ctrl
        parser.AddParsedSubObject(New LiteralControl("Import Patient Data"))
        result = ctrl
        Return result
    End Function

    ''' <summary>
    ''' Second-tab fields start here. Occupation takes tab index 68, followed by the retired
    ''' checkbox at 69, work place at 70, organisation at 71, designation at 72 and office number at
    ''' 73. Every one of them that has a data-tab attribute sets it to "second".
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControltxtOccupation() As HtmlInputText
        Dim result As HtmlInputText
        Dim ctrl As HtmlInputText = New HtmlInputText()
        txtOccupation = ctrl
        CType(ctrl, IAttributeAccessor).SetAttribute("type", "text")
        ctrl.ID = "txtOccupation"
        CType(ctrl, IAttributeAccessor).SetAttribute("tabindex", "68")
        ctrl.Name = "txtOccupation"
        CType(ctrl, IAttributeAccessor).SetAttribute("placeholder", "Occupation")
        CType(ctrl, IAttributeAccessor).SetAttribute("style", "width:76%; text-transform: uppercase;")
        CType(ctrl, IAttributeAccessor).SetAttribute("autocomplete", "off")
        ctrl.MaxLength = 40
        CType(ctrl, IAttributeAccessor).SetAttribute("class", "NewText")
        CType(ctrl, IAttributeAccessor).SetAttribute("data-manname", "Oc_Code")
        CType(ctrl, IAttributeAccessor).SetAttribute("data-tab", "second")
        result = ctrl
        Return result
    End Function

    ''' <summary>
    ''' Hidden input with no initial value, created alongside the occupation box. It posts back
    ''' whatever is written into it.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlhidOccupation() As HtmlInputHidden
        Dim result As HtmlInputHidden
        Dim ctrl As HtmlInputHidden = New HtmlInputHidden()
        hidOccupation = ctrl
        ctrl.ID = "hidOccupation"
        CType(ctrl, IAttributeAccessor).SetAttribute("type", "hidden")
        result = ctrl
        Return result
    End Function

    ''' <summary>
    ''' Builds the retired checkbox at tab 69, floated right with a 4% right margin. Its Text
    ''' renders as a label beside the box, including the leading space.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlchkRetired() As CheckBox
        Dim result As CheckBox
        Dim ctrl As CheckBox = New CheckBox()
        chkRetired = ctrl
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.ID = "chkRetired"
        ctrl.Text = " Retired"
        CType(ctrl, IAttributeAccessor).SetAttribute("style", "margin-right:4%;float:right")
        ctrl.TabIndex = 69S
        result = ctrl
        Return result
    End Function

    ''' <summary>
    ''' Builds the work place box at tab 70 with a 40-character limit. Like txtScheme, it has no
    ''' data-manname or data-tab attribute.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControltxtWorkPlace() As HtmlInputText
        Dim result As HtmlInputText
        Dim ctrl As HtmlInputText = New HtmlInputText()
        txtWorkPlace = ctrl
        CType(ctrl, IAttributeAccessor).SetAttribute("type", "text")
        ctrl.ID = "txtWorkPlace"
        CType(ctrl, IAttributeAccessor).SetAttribute("tabindex", "70")
        ctrl.Name = "txtWorkPlace"
        CType(ctrl, IAttributeAccessor).SetAttribute("placeholder", "Work Place")
        CType(ctrl, IAttributeAccessor).SetAttribute("style", "width: 94%; text-transform: uppercase;float:left")
        CType(ctrl, IAttributeAccessor).SetAttribute("autocomplete", "off")
        ctrl.MaxLength = 40
        CType(ctrl, IAttributeAccessor).SetAttribute("class", "NewText")
        result = ctrl
        Return result
    End Function

    ''' <summary>
    ''' Builds the organisation box at tab 71, tagged "Or_Code". Its 30-character limit is shorter
    ''' than the other second-tab text boxes.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControltxtOrganisation() As HtmlInputText
        Dim result As HtmlInputText
        Dim ctrl As HtmlInputText = New HtmlInputText()
        txtOrganisation = ctrl
        CType(ctrl, IAttributeAccessor).SetAttribute("type", "text")
        ctrl.ID = "txtOrganisation"
        CType(ctrl, IAttributeAccessor).SetAttribute("tabindex", "71")
        ctrl.Name = "txtOrganisation"
        CType(ctrl, IAttributeAccessor).SetAttribute("placeholder", "Organisation")
        CType(ctrl, IAttributeAccessor).SetAttribute("style", "width: 94%; text-transform: uppercase;float:left")
        CType(ctrl, IAttributeAccessor).SetAttribute("autocomplete", "off")
        ctrl.MaxLength = 30
        CType(ctrl, IAttributeAccessor).SetAttribute("class", "NewText")
        CType(ctrl, IAttributeAccessor).SetAttribute("data-manname", "Or_Code")
        CType(ctrl, IAttributeAccessor).SetAttribute("data-tab", "second")
        result = ctrl
        Return result
    End Function

    ''' <summary>
    ''' Hidden input with no initial value, created alongside the organisation box.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlhidOrganisation() As HtmlInputHidden
        Dim result As HtmlInputHidden
        Dim ctrl As HtmlInputHidden = New HtmlInputHidden()
        hidOrganisation = ctrl
        ctrl.ID = "hidOrganisation"
        CType(ctrl, IAttributeAccessor).SetAttribute("type", "hidden")
        result = ctrl
        Return result
    End Function

    ''' <summary>
    ''' Builds the designation box at tab 72 with a 40-character limit, tagged "Ptc_Desig" for the
    ''' second tab.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControltxtDesignation() As HtmlInputText
        Dim result As HtmlInputText
        Dim ctrl As HtmlInputText = New HtmlInputText()
        txtDesignation = ctrl
        CType(ctrl, IAttributeAccessor).SetAttribute("type", "text")
        ctrl.ID = "txtDesignation"
        CType(ctrl, IAttributeAccessor).SetAttribute("tabindex", "72")
        ctrl.Name = "txtDesignation"
        CType(ctrl, IAttributeAccessor).SetAttribute("placeholder", "Designation")
        CType(ctrl, IAttributeAccessor).SetAttribute("style", "width: 94%; text-transform: uppercase;float:left")
        CType(ctrl, IAttributeAccessor).SetAttribute("autocomplete", "off")
        ctrl.MaxLength = 40
        CType(ctrl, IAttributeAccessor).SetAttribute("class", "NewText")
        CType(ctrl, IAttributeAccessor).SetAttribute("data-manname", "Ptc_Desig")
        CType(ctrl, IAttributeAccessor).SetAttribute("data-tab", "second")
        result = ctrl
        Return result
    End Function

    ''' <summary>
    ''' Builds a plain &lt;td&gt; that carries the "Office No" caption. It has no ID and is not
    ''' stored in any member, so page code cannot address it directly. The trailing whitespace in
    ''' the literal only affects the markup layout.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control33() As HtmlTableCell
        Dim result As HtmlTableCell
        Dim cell As HtmlTableCell = New HtmlTableCell("td")
        CType(cell, IAttributeAccessor).SetAttribute("class", "PersonelLeftLabel")
        Dim parser As IParserAccessor = cell
        parser.AddParsedSubObject(New LiteralControl("Office No" & vbCrLf & "                                                            "))
        result = cell
        Return result
    End Function

    ''' <summary>
    ''' Builds the office number box at tab 73 with a 20-character limit. Unlike its second-tab
    ''' neighbours it has no uppercase styling, and it has no key filter.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControltxtOffNo() As HtmlInputText
        Dim result As HtmlInputText
        Dim ctrl As HtmlInputText = New HtmlInputText()
        txtOffNo = ctrl
        CType(ctrl, IAttributeAccessor).SetAttribute("type", "text")
        ctrl.ID = "txtOffNo"
        CType(ctrl, IAttributeAccessor).SetAttribute("tabindex", "73")
        ctrl.Name = "txtOffNo"
        CType(ctrl, IAttributeAccessor).SetAttribute("placeholder", "Office No")
        CType(ctrl, IAttributeAccessor).SetAttribute("style", "width: 94%;float:left")
        CType(ctrl, IAttributeAccessor).SetAttribute("autocomplete", "off")
        ctrl.MaxLength = 20
        CType(ctrl, IAttributeAccessor).SetAttribute("class", "NewText")
        CType(ctrl, IAttributeAccessor).SetAttribute("data-manname", "Ptc_Offphone")
        CType(ctrl, IAttributeAccessor).SetAttribute("data-tab", "second")
        result = ctrl
        Return result
    End Function

    ''' <summary>
    ''' Builds the &lt;td&gt; that wraps txtOffNo between two whitespace literals. Calling
    ''' __BuildControltxtOffNo here is what sets the txtOffNo member, so that member stays Nothing
    ''' until this cell is built.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control34() As HtmlTableCell
        Dim result As HtmlTableCell
        Dim cell As HtmlTableCell = New HtmlTableCell("td")
        Dim offNo As HtmlInputText
        Dim parser As IParserAccessor = cell
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                                                "))
        offNo = __BuildControltxtOffNo()
        parser.AddParsedSubObject(offNo)
        parser.AddParsedSubObject(New LiteralControl("                                                            " & vbCrLf & "                                                            "))
        result = cell
        Return result
    End Function

End Class
End Namespace
