Option Strict On
Option Explicit On

Imports System.Web.UI
Imports System.Web.UI.HtmlControls
Imports System.Web.UI.WebControls

Namespace ASP
<System.Runtime.CompilerServices.CompilerGlobalScope()>
Partial Public Class op_patientediting_aspx
    Inherits Global.OP_PatientEditing

    ''' <summary>
    ''' Shared across every instance of the page class in the application domain, so the resource
    ''' read and dependency list below run only on the first construction that sees this flag as
    ''' False; later instances reuse the stored objects.
    ''' </summary>
    Private Shared __initialized As Boolean
    ''' <summary>
    ''' Holds the page's string resource; the head render method below writes slices of it by offset
    ''' and length.
    ''' </summary>
    Private Shared __stringResource As Object
    ''' <summary>
    ''' Wrapped form of the two paths listed in the constructor, kept once per class rather than per
    ''' request.
    ''' </summary>
    Private Shared __fileDependencies As Object

    <DebuggerNonUserCode()>
    Public Sub New()
        ' Set on every construction, before the shared-state check, so each instance knows its own
        ' virtual path even when the one-time setup is skipped.
        Me.AppRelativeVirtualPath = "~/OP/PatientEditing.aspx"
        If Not __initialized Then
            __stringResource = Me.ReadStringResource()
            ' A bound of 1 gives two slots, indexes 0 and 1, one for each path assigned next.
            Dim dependencies(1) As String
            dependencies(0) = "~/OP/PatientEditing.aspx"
            dependencies(1) = "~/OP/PatientEditing.aspx.vb"
            __fileDependencies = Me.GetWrappedFileDependencies(dependencies)
            ' Set only after both shared fields are filled, so an instance that sees True finds
            ' them already assigned.
            __initialized = True
        End If
        ' ScriptTimeout is measured in seconds, and this assignment runs on every construction,
        ' not just the first.
        Server.ScriptTimeout = 30000000
    End Sub

    ''' <summary>
    ''' Returning False means handlers such as Page_Load are not hooked up by their names; the base
    ''' class must attach them itself, for example with Handles clauses.
    ''' </summary>
    Protected Overrides ReadOnly Property SupportAutoEvents As Boolean
        Get
            Return False
        End Get
    End Property

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control2() As HtmlMeta
        Dim ctrl As New HtmlMeta()
        ' http-equiv has no typed property on HtmlMeta, so it goes through IAttributeAccessor and
        ' renders verbatim.
        CType(ctrl, IAttributeAccessor).SetAttribute("http-equiv", "Content-Type")
        ctrl.Content = "text/html; charset=utf-8"
        Return ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control3() As HtmlTitle
        ' Left empty here; any title text has to be set on this control or come from elsewhere.
        Dim ctrl As New HtmlTitle()
        Return ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control4() As HtmlLink
        Dim ctrl As New HtmlLink()
        CType(ctrl, IAttributeAccessor).SetAttribute("rel", "shortcut icon")
        ' Relative paths like this resolve against the page's folder, so the "../" prefix climbs
        ' one level out of the OP folder.
        ctrl.Href = "../Img/favicon.ico"
        Return ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control5() As HtmlLink
        Dim ctrl As New HtmlLink()
        ctrl.Href = "../css/FDStyle.css"
        CType(ctrl, IAttributeAccessor).SetAttribute("rel", "stylesheet")
        CType(ctrl, IAttributeAccessor).SetAttribute("type", "text/css")
        Return ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control6() As HtmlLink
        Dim ctrl As New HtmlLink()
        ctrl.Href = "../css/EMRStyle.css"
        CType(ctrl, IAttributeAccessor).SetAttribute("rel", "stylesheet")
        CType(ctrl, IAttributeAccessor).SetAttribute("type", "text/css")
        Return ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control7() As HtmlLink
        Dim ctrl As New HtmlLink()
        ' The stylesheet for the jQuery UI theme; unlike the other stylesheet links, it gets no
        ' type attribute.
        ctrl.Href = "../jqueryui/css/cupertino/jquery-ui-1.10.0.custom.css"
        CType(ctrl, IAttributeAccessor).SetAttribute("rel", "stylesheet")
        Return ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control8() As HtmlLink
        Dim ctrl As New HtmlLink()
        ctrl.Href = "../CSS/LaundryStyle.css"
        CType(ctrl, IAttributeAccessor).SetAttribute("rel", "stylesheet")
        CType(ctrl, IAttributeAccessor).SetAttribute("type", "text/css")
        Return ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControlHead1() As HtmlHead
        ' The "head" tag name, together with the Head1 field assigned next, exposes this control
        ' as the page's header, so later code can reach it through the field.
        Dim ctrl As New HtmlHead("head")
        Me.Head1 = ctrl
        ctrl.ID = "Head1"
        Dim meta As HtmlMeta = Me.__BuildControl__control2()
        Dim title As HtmlTitle
        ' The order in which these children are added sets their Controls indexes, from 0 for meta
        ' to 6 for laundryStyleLink, and __RenderHead1 depends on exactly those indexes.
        Dim iconLink, fdStyleLink, emrStyleLink, jqueryUiLink, laundryStyleLink As HtmlLink
        Dim parser As IParserAccessor = ctrl
        parser.AddParsedSubObject(meta)
        title = Me.__BuildControl__control3()
        parser.AddParsedSubObject(title)
        iconLink = Me.__BuildControl__control4()
        parser.AddParsedSubObject(iconLink)
        fdStyleLink = Me.__BuildControl__control5()
        parser.AddParsedSubObject(fdStyleLink)
        emrStyleLink = Me.__BuildControl__control6()
        parser.AddParsedSubObject(emrStyleLink)
        jqueryUiLink = Me.__BuildControl__control7()
        parser.AddParsedSubObject(jqueryUiLink)
        laundryStyleLink = Me.__BuildControl__control8()
        parser.AddParsedSubObject(laundryStyleLink)
        ' Replaces the head's normal child rendering with __RenderHead1, so the children render
        ' only where that method places them, mixed in with the resource text.
        ctrl.SetRenderMethodDelegate(New RenderMethod(AddressOf Me.__RenderHead1))
        Return ctrl
    End Function

    ''' <summary>
    ''' Writes the head contents: children 0 to 5, a first resource slice, child 6, a second slice,
    ''' two server-time strings, then a third slice. Adding, removing or reordering children in
    ''' __BuildControlHead1 shifts these indexes and either renders the wrong element or throws.
    ''' </summary>
    Private Sub __RenderHead1(ByVal writer As HtmlTextWriter, ByVal parameterContainer As Control)
        parameterContainer.Controls(0).RenderControl(writer)
        parameterContainer.Controls(1).RenderControl(writer)
        parameterContainer.Controls(2).RenderControl(writer)
        parameterContainer.Controls(3).RenderControl(writer)
        parameterContainer.Controls(4).RenderControl(writer)
        parameterContainer.Controls(5).RenderControl(writer)
        ' The slices run back to back: 0 plus 438 ends at 438, and 438 plus 64127 ends at 64565,
        ' which is where the final slice starts. Editing any length without its neighbours leaves
        ' a gap in the output or repeats text.
        Me.WriteUTF8ResourceString(writer, 0, 438, True)
        ' Index 6 is laundryStyleLink, so the last stylesheet is emitted after the first resource
        ' slice, not grouped with the other links.
        parameterContainer.Controls(6).RenderControl(writer)
        Me.WriteUTF8ResourceString(writer, 438, 64127, True)
        ' The server's local time is written straight into the surrounding resource text: month
        ' first, a 12-hour clock and an AM/PM marker. In a custom format, "/" and "tt" follow the
        ' current culture, so the separator and the marker can change with the server culture.
        writer.Write(DateTime.Now.ToString("MM/dd/yyyy hh:mm:ss tt"))
        ' Closes the quoted value that the preceding slice opened, then starts a commented-out
        ' line whose quoted value is filled by the next write and closed in the final slice.
        writer.Write("');" & vbCrLf & "            //var serverdate = '")
        ' Day-first date with no time part, produced on a separate call to DateTime.Now, so near
        ' midnight it can differ from the value written above.
        writer.Write(DateTime.Now.ToString("dd/MM/yyyy"))
        Me.WriteUTF8ResourceString(writer, 64565, 18085, True)
    End Sub

    <DebuggerNonUserCode()>
    Private Function __BuildControlScriptManager1() As ScriptManager
        Dim ctrl As New ScriptManager()
        ' Assigned to the page field before the ID is set, so code in the base class can refer to
        ' ScriptManager1; an UpdateProgress on the page needs a ScriptManager.
        Me.ScriptManager1 = ctrl
        ctrl.ID = "ScriptManager1"
        Return ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Sub __BuildControl__control9(ByVal container As Control)
        Dim parser As IParserAccessor = container
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                <div class=""divLoadStatus"" style=""background-color: transparent; border: none; margin-top: 20%"">" & vbCrLf & "                    <img src=""../img/ILoad.GIF"" alt="""" />" & vbCrLf & "                </div>" & vbCrLf & "            "))
    End Sub

    <DebuggerNonUserCode()>
    Private Function __BuildControlupdateProgress2() As UpdateProgress
        Dim ctrl As New UpdateProgress()
        Me.updateProgress2 = ctrl
        ' Wraps the builder method above as a template, so the loading markup is created only when
        ' the control instantiates its template and not at build time.
        ctrl.ProgressTemplate = New CompiledTemplateBuilder(New BuildTemplateMethod(AddressOf Me.__BuildControl__control9))
        ctrl.ID = "updateProgress2"
        Return ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControlhdntabid() As HtmlInputHidden
        Dim ctrl As New HtmlInputHidden()
        Me.hdntabid = ctrl
        ' Links the control to this page so relative paths and template lookups resolve against
        ' it; each input builder below does the same.
        ctrl.TemplateControl = Me
        ctrl.ID = "hdntabid"
        CType(ctrl, IAttributeAccessor).SetAttribute("type", "hidden")
        ' Starts empty on every build; any tab id must be put in on the client or in the base
        ' class.
        ctrl.Value = ""
        Return ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControltxtPatientID() As HtmlInputText
        Dim ctrl As New HtmlInputText()
        Me.txtPatientID = ctrl
        ctrl.TemplateControl = Me
        CType(ctrl, IAttributeAccessor).SetAttribute("type", "text")
        ctrl.ID = "txtPatientID"
        CType(ctrl, IAttributeAccessor).SetAttribute("placeholder", "Patient ID")
        ctrl.MaxLength = 10
        CType(ctrl, IAttributeAccessor).SetAttribute("style", "width:75%")
        CType(ctrl, IAttributeAccessor).SetAttribute("class", "AppSearchText")
        ' Browsers do not submit disabled inputs, so while it stays disabled the patient ID cannot
        ' arrive from the user's post, and typing into it is blocked.
        ctrl.Disabled = True
        ' Tab indexes run in sequence from 3 here through 16 on the fourth address line, giving
        ' keyboard focus the same order as the form fields.
        CType(ctrl, IAttributeAccessor).SetAttribute("tabindex", "3")
        Return ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControlhidUAE() As HtmlInputHidden
        Dim ctrl As New HtmlInputHidden()
        Me.hidUAE = ctrl
        ctrl.TemplateControl = Me
        CType(ctrl, IAttributeAccessor).SetAttribute("type", "hidden")
        ctrl.ID = "hidUAE"
        Return ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControlhidAutoDOB() As HtmlInputHidden
        Dim ctrl As New HtmlInputHidden()
        Me.hidAutoDOB = ctrl
        ctrl.TemplateControl = Me
        ctrl.ID = "hidAutoDOB"
        CType(ctrl, IAttributeAccessor).SetAttribute("type", "hidden")
        ctrl.Value = ""
        Return ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControlcmbtitle() As DropDownList
        Dim ctrl As New DropDownList()
        Me.cmbtitle = ctrl
        ctrl.TemplateControl = Me
        ' Applies the page's style-sheet theme skin before the other properties are set, so the
        ' explicit values below win over any skin values.
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.ID = "cmbtitle"
        ' With AutoPostBack off, changing the title causes no round trip; the onchange attribute
        ' below runs only the client function GetSex.
        ctrl.AutoPostBack = False
        ' The S suffix makes 4 a Short, the type that WebControl.TabIndex expects under Option
        ' Strict.
        ctrl.TabIndex = 4S
        CType(ctrl, IAttributeAccessor).SetAttribute("name", "cmbtitle")
        CType(ctrl, IAttributeAccessor).SetAttribute("onchange", "GetSex()")
        CType(ctrl, IAttributeAccessor).SetAttribute("size", "1")
        CType(ctrl, IAttributeAccessor).SetAttribute("Style", "width:82%;")
        CType(ctrl, IAttributeAccessor).SetAttribute("data-manname", "Sa_Code")
        CType(ctrl, IAttributeAccessor).SetAttribute("data-tab", "first")
        Return ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControltxtFirstName() As HtmlInputText
        Dim ctrl As New HtmlInputText()
        Me.txtFirstName = ctrl
        ctrl.TemplateControl = Me
        CType(ctrl, IAttributeAccessor).SetAttribute("type", "text")
        ctrl.ID = "txtFirstName"
        ' HtmlInputControl builds its rendered name from UniqueID, so this assignment does not
        ' change the posted field name.
        ctrl.Name = "txtFirstName"
        CType(ctrl, IAttributeAccessor).SetAttribute("tabindex", "5")
        CType(ctrl, IAttributeAccessor).SetAttribute("placeholder", "First Name")
        ' text-transform only changes how the text is displayed; the value that is posted keeps
        ' whatever case the user typed.
        CType(ctrl, IAttributeAccessor).SetAttribute("style", "width:30%; text-transform: uppercase;")
        CType(ctrl, IAttributeAccessor).SetAttribute("autocomplete", "off")
        ' First names may be 35 characters, while the middle name and surname fields allow 30.
        ctrl.MaxLength = 35
        CType(ctrl, IAttributeAccessor).SetAttribute("class", "NewText Mandatoryinpage AlphabetsOnly")
        ' An empty value renders the attribute without content, which is enough for boolean
        ' attributes such as autofocus.
        CType(ctrl, IAttributeAccessor).SetAttribute("autofocus", "")
        CType(ctrl, IAttributeAccessor).SetAttribute("pasteable", "")
        Return ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControltxtMidname() As HtmlInputText
        Dim ctrl As New HtmlInputText()
        Me.txtMidname = ctrl
        ctrl.TemplateControl = Me
        CType(ctrl, IAttributeAccessor).SetAttribute("type", "text")
        ctrl.ID = "txtMidname"
        ctrl.Name = "txtMidname"
        CType(ctrl, IAttributeAccessor).SetAttribute("tabindex", "6")
        CType(ctrl, IAttributeAccessor).SetAttribute("placeholder", "Middle name")
        CType(ctrl, IAttributeAccessor).SetAttribute("style", "width:30%; text-transform: uppercase;")
        CType(ctrl, IAttributeAccessor).SetAttribute("autocomplete", "off")
        ctrl.MaxLength = 30
        CType(ctrl, IAttributeAccessor).SetAttribute("class", "NewText AlphabetsOnly")
        CType(ctrl, IAttributeAccessor).SetAttribute("pasteable", "")
        CType(ctrl, IAttributeAccessor).SetAttribute("data-manname", "Middlename")
        CType(ctrl, IAttributeAccessor).SetAttribute("data-tab", "first")
        Return ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControltxtSurname() As HtmlInputText
        Dim ctrl As New HtmlInputText()
        Me.txtSurname = ctrl
        ctrl.TemplateControl = Me
        CType(ctrl, IAttributeAccessor).SetAttribute("type", "text")
        ctrl.ID = "txtSurname"
        ctrl.Name = "txtSurname"
        CType(ctrl, IAttributeAccessor).SetAttribute("tabindex", "7")
        CType(ctrl, IAttributeAccessor).SetAttribute("placeholder", "Surname")
        CType(ctrl, IAttributeAccessor).SetAttribute("style", "width:32.5%; text-transform: uppercase;")
        CType(ctrl, IAttributeAccessor).SetAttribute("autocomplete", "off")
        ctrl.MaxLength = 30
        CType(ctrl, IAttributeAccessor).SetAttribute("class", "NewText AlphabetsOnly")
        CType(ctrl, IAttributeAccessor).SetAttribute("pasteable", "")
        CType(ctrl, IAttributeAccessor).SetAttribute("data-manname", "Lastname")
        CType(ctrl, IAttributeAccessor).SetAttribute("data-tab", "first")
        Return ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control12() As ListItem
        Dim item As New ListItem()
        item.Value = ""
        item.Text = "Select"
        Return item
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control13() As ListItem
        Dim item As New ListItem()
        item.Value = "M"
        item.Text = "Male"
        Return item
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control14() As ListItem
        Dim item As New ListItem()
        item.Value = "F"
        item.Text = "Female"
        Return item
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control15() As ListItem
        Dim item As New ListItem()
        item.Value = "T"
        item.Text = "Transgender"
        Return item
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control16() As ListItem
        Dim item As New ListItem()
        item.Value = "O"
        item.Text = "Others"
        Return item
    End Function

    <DebuggerNonUserCode()>
    Private Sub __BuildControl__control11(ByVal items As ListItemCollection)
        ' Items are added in this order, so Select is index 0 and is selected by default. Its
        ' empty value is what a check of the Mandatoryinpage class would find if no gender is
        ' picked.
        Dim selectItem As ListItem = Me.__BuildControl__control12()
        items.Add(selectItem)
        Dim maleItem As ListItem = Me.__BuildControl__control13()
        items.Add(maleItem)
        Dim femaleItem As ListItem = Me.__BuildControl__control14()
        items.Add(femaleItem)
        Dim transgenderItem As ListItem = Me.__BuildControl__control15()
        items.Add(transgenderItem)
        Dim othersItem As ListItem = Me.__BuildControl__control16()
        items.Add(othersItem)
    End Sub

    <DebuggerNonUserCode()>
    Private Function __BuildControlcmbGender() As DropDownList
        Dim ctrl As New DropDownList()
        Me.cmbGender = ctrl
        ctrl.TemplateControl = Me
        ctrl.ApplyStyleSheetSkin(Me)
        CType(ctrl, IAttributeAccessor).SetAttribute("name", "cmbGender")
        CType(ctrl, IAttributeAccessor).SetAttribute("size", "1")
        ctrl.ID = "cmbGender"
        ctrl.CssClass = "Mandatoryinpage"
        CType(ctrl, IAttributeAccessor).SetAttribute("Style", "width: 82%;")
        ctrl.TabIndex = 8S
        ' Fills the list only at build time; the items are fixed in the page markup rather than
        ' loaded from data.
        Me.__BuildControl__control11(ctrl.Items)
        Return ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControltxtDOB() As HtmlInputText
        Dim ctrl As New HtmlInputText()
        Me.txtDOB = ctrl
        ctrl.TemplateControl = Me
        CType(ctrl, IAttributeAccessor).SetAttribute("type", "text")
        ctrl.ID = "txtDOB"
        CType(ctrl, IAttributeAccessor).SetAttribute("placeholder", "DD/MM/YYYY")
        ' Ten characters exactly fit the DD/MM/YYYY placeholder: 2 + 1 + 2 + 1 + 4 = 10.
        ctrl.MaxLength = 10
        CType(ctrl, IAttributeAccessor).SetAttribute("class", "NewText Mandatoryinpage datefortxt")
        CType(ctrl, IAttributeAccessor).SetAttribute("tabindex", "9")
        CType(ctrl, IAttributeAccessor).SetAttribute("style", "width:13%")
        ' Opens the client calendar for this field's id whenever it gets focus, passing a
        ' day-month-year format name.
        CType(ctrl, IAttributeAccessor).SetAttribute("onfocus", "javascript:NewCal2('txtDOB','ddmmyyyy')")
        Return ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControltxtAgeYears() As HtmlInputText
        Dim ctrl As New HtmlInputText()
        Me.txtAgeYears = ctrl
        ctrl.TemplateControl = Me
        CType(ctrl, IAttributeAccessor).SetAttribute("type", "text")
        ctrl.ID = "txtAgeYears"
        ' Keystrokes go through the client NumbersOnly function. Pasted text and script-set values
        ' skip that check, so the server still needs to validate this field.
        CType(ctrl, IAttributeAccessor).SetAttribute("onkeypress", "return NumbersOnly(event);")
        CType(ctrl, IAttributeAccessor).SetAttribute("autocomplete", "off")
        CType(ctrl, IAttributeAccessor).SetAttribute("tabindex", "10")
        CType(ctrl, IAttributeAccessor).SetAttribute("placeholder", "YY")
        ' Three digits allow up to 999 years, while the month and day fields below allow two
        ' digits each, up to 99. Nothing here limits months to 11 or days to a month's length.
        ctrl.MaxLength = 3
        CType(ctrl, IAttributeAccessor).SetAttribute("class", "AppSearchText")
        CType(ctrl, IAttributeAccessor).SetAttribute("style", "width: 5%; padding-left: 3px;")
        Return ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControltxtAgeMonths() As HtmlInputText
        Dim ctrl As New HtmlInputText()
        Me.txtAgeMonths = ctrl
        ctrl.TemplateControl = Me
        CType(ctrl, IAttributeAccessor).SetAttribute("type", "text")
        ctrl.ID = "txtAgeMonths"
        CType(ctrl, IAttributeAccessor).SetAttribute("tabindex", "11")
        CType(ctrl, IAttributeAccessor).SetAttribute("onkeypress", "return NumbersOnly(event);")
        CType(ctrl, IAttributeAccessor).SetAttribute("autocomplete", "off")
        CType(ctrl, IAttributeAccessor).SetAttribute("placeholder", "MM")
        ctrl.MaxLength = 2
        CType(ctrl, IAttributeAccessor).SetAttribute("class", "AppSearchText")
        CType(ctrl, IAttributeAccessor).SetAttribute("style", "width: 5%; padding-left: 3px;")
        Return ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControltxtAgeDays() As HtmlInputText
        Dim ctrl As New HtmlInputText()
        Me.txtAgeDays = ctrl
        ctrl.TemplateControl = Me
        CType(ctrl, IAttributeAccessor).SetAttribute("type", "text")
        ctrl.ID = "txtAgeDays"
        CType(ctrl, IAttributeAccessor).SetAttribute("tabindex", "12")
        CType(ctrl, IAttributeAccessor).SetAttribute("onkeypress", "return NumbersOnly(event);")
        CType(ctrl, IAttributeAccessor).SetAttribute("autocomplete", "off")
        CType(ctrl, IAttributeAccessor).SetAttribute("placeholder", "DD")
        ctrl.MaxLength = 2
        CType(ctrl, IAttributeAccessor).SetAttribute("class", "AppSearchText")
        CType(ctrl, IAttributeAccessor).SetAttribute("style", "width: 5%; padding-left: 3px;")
        Return ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControltxtAddress1() As HtmlInputText
        Dim ctrl As New HtmlInputText()
        Me.txtAddress1 = ctrl
        ctrl.TemplateControl = Me
        CType(ctrl, IAttributeAccessor).SetAttribute("type", "text")
        ctrl.ID = "txtAddress1"
        CType(ctrl, IAttributeAccessor).SetAttribute("tabindex", "13")
        ctrl.Name = "txtAddress1"
        CType(ctrl, IAttributeAccessor).SetAttribute("placeholder", "Address Line 1")
        CType(ctrl, IAttributeAccessor).SetAttribute("class", "NewText")
        CType(ctrl, IAttributeAccessor).SetAttribute("style", "width:90%; text-transform: uppercase;")
        CType(ctrl, IAttributeAccessor).SetAttribute("autocomplete", "off")
        ' All four address lines share the same 40-character limit; the uppercase style, as with
        ' the name fields, changes only how the text is displayed.
        ctrl.MaxLength = 40
        CType(ctrl, IAttributeAccessor).SetAttribute("pasteable", "")
        CType(ctrl, IAttributeAccessor).SetAttribute("data-tab", "first")
        Return ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControltxtAddress2() As HtmlInputText
        Dim ctrl As New HtmlInputText()
        Me.txtAddress2 = ctrl
        ctrl.TemplateControl = Me
        CType(ctrl, IAttributeAccessor).SetAttribute("type", "text")
        ctrl.ID = "txtAddress2"
        CType(ctrl, IAttributeAccessor).SetAttribute("tabindex", "14")
        ctrl.Name = "txtAddress2"
        CType(ctrl, IAttributeAccessor).SetAttribute("placeholder", "Address Line 2")
        CType(ctrl, IAttributeAccessor).SetAttribute("class", "NewText")
        CType(ctrl, IAttributeAccessor).SetAttribute("style", "width:90%; text-transform: uppercase;")
        CType(ctrl, IAttributeAccessor).SetAttribute("autocomplete", "off")
        ctrl.MaxLength = 40
        CType(ctrl, IAttributeAccessor).SetAttribute("pasteable", "")
        CType(ctrl, IAttributeAccessor).SetAttribute("data-tab", "first")
        Return ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControltxtAddress3() As HtmlInputText
        Dim ctrl As New HtmlInputText()
        Me.txtAddress3 = ctrl
        ctrl.TemplateControl = Me
        CType(ctrl, IAttributeAccessor).SetAttribute("type", "text")
        ctrl.ID = "txtAddress3"
        CType(ctrl, IAttributeAccessor).SetAttribute("tabindex", "15")
        ctrl.Name = "txtAddress3"
        CType(ctrl, IAttributeAccessor).SetAttribute("placeholder", "Address Line 3")
        CType(ctrl, IAttributeAccessor).SetAttribute("class", "NewText")
        CType(ctrl, IAttributeAccessor).SetAttribute("style", "width:90%; text-transform: uppercase;")
        CType(ctrl, IAttributeAccessor).SetAttribute("autocomplete", "off")
        ctrl.MaxLength = 40
        CType(ctrl, IAttributeAccessor).SetAttribute("pasteable", "")
        CType(ctrl, IAttributeAccessor).SetAttribute("data-tab", "first")
        Return ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControllblPOBox() As HtmlGenericControl
        ' A label tag with no for attribute; its only child is the literal text added below.
        Dim ctrl As New HtmlGenericControl("label")
        Me.lblPOBox = ctrl
        ctrl.TemplateControl = Me
        ctrl.ID = "lblPOBox"
        CType(ctrl, IAttributeAccessor).SetAttribute("style", "float: left; padding: 2px")
        Dim parser As IParserAccessor = ctrl
        ' Literal children render in the order they are added, so this text is the label's whole
        ' content.
        parser.AddParsedSubObject(New LiteralControl("P.O Box"))
        Return ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControltxtAddress4() As HtmlInputText
        Dim ctrl As New HtmlInputText()
        Me.txtAddress4 = ctrl
        ctrl.TemplateControl = Me
        CType(ctrl, IAttributeAccessor).SetAttribute("type", "text")
        ctrl.ID = "txtAddress4"
        CType(ctrl, IAttributeAccessor).SetAttribute("tabindex", "16")
        ctrl.Name = "txtAddress4"
        CType(ctrl, IAttributeAccessor).SetAttribute("placeholder", "Address Line 4")
        CType(ctrl, IAttributeAccessor).SetAttribute("class", "NewText")
        CType(ctrl, IAttributeAccessor).SetAttribute("style", "width:90%; text-transform: uppercase;")
        CType(ctrl, IAttributeAccessor).SetAttribute("autocomplete", "off")
        ctrl.MaxLength = 40
        CType(ctrl, IAttributeAccessor).SetAttribute("pasteable", "")
        CType(ctrl, IAttributeAccessor).SetAttribute("data-tab", "first")
        Return ctrl
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control18() As HtmlTableCell
        ' An unnamed cell with no field on the page, so code can reach it only through its
        ' parent's Controls collection.
        Dim cell As New HtmlTableCell("td")
        Dim parser As IParserAccessor = cell
        parser.AddParsedSubObject(New LiteralControl("City"))
        Return cell
    End Function

End Class
End Namespace
