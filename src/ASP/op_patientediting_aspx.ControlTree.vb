Option Strict On
Option Explicit On

Imports System.Web.UI
Imports System.Web.UI.HtmlControls
Imports System.Web.UI.WebControls

Namespace ASP
Partial Public Class op_patientediting_aspx
    Inherits Global.OP_PatientEditing

    ''' <summary>
    ''' Builds the save button and stores it in the page's btnSave member, so page code can reach it
    ''' directly instead of searching the tree. It is added near the end of the UpdatePanel2
    ''' template by __BuildControl__control10, after both tab containers and just before the hidden
    ''' btSex button.
    ''' </summary>
    <DebuggerNonUserCode()>
    Private Function __BuildControlbtnSave() As HtmlInputButton
        Dim result As HtmlInputButton
        Dim button As HtmlInputButton = New HtmlInputButton()
        ' The member is assigned before any attribute is set, so the member and the returned
        ' object are the same instance. Everything this method configures afterwards is therefore
        ' visible through btnSave.
        btnSave = button
        ' Setting TemplateControl to the page ties the control to this page for resolving relative
        ' URLs and resources, even before it is added to the tree.
        button.TemplateControl = Me
        button.ID = "btnSave"
        ' The type "button" renders a plain push button, which does not submit the form by itself.
        ' No ServerClick handler is attached in this method.
        CType(button, IAttributeAccessor).SetAttribute("type", "button")
        CType(button, IAttributeAccessor).SetAttribute("class", "NewButton")
        button.Value = "Save [Alt+S]"
        ' The access key "S" matches the "[Alt+S]" hint in the caption, and in most Windows
        ' browsers Alt+S then reaches this button. Change both together, or the caption becomes
        ' misleading. Any other element on the page that uses accesskey S would compete for the
        ' same shortcut.
        CType(button, IAttributeAccessor).SetAttribute("accesskey", "S")
        CType(button, IAttributeAccessor).SetAttribute("style", "width:100px;height:30px;")
        result = button
        Return result
    End Function

    ''' <summary>
    ''' Builds btSex, a button that stays in the markup but is hidden with display:none, so a user
    ''' can neither see nor click it and its caption "button" never shows. It is stored in the btSex
    ''' member and is the last control added to the template.
    ''' </summary>
    <DebuggerNonUserCode()>
    Private Function __BuildControlbtSex() As HtmlInputButton
        Dim result As HtmlInputButton
        Dim button As HtmlInputButton = New HtmlInputButton()
        btSex = button
        button.TemplateControl = Me
        button.ID = "btSex"
        CType(button, IAttributeAccessor).SetAttribute("type", "button")
        button.Value = "button"
        CType(button, IAttributeAccessor).SetAttribute("style", "display: none;")
        result = button
        Return result
    End Function

    ''' <summary>
    ''' Body of UpdatePanel2's content template. It is called with the panel's content container as
    ''' __ctrl and appends the whole patient-entry form to that container. Each control comes from
    ''' its own builder, which also sets the matching page member, so those members are filled only
    ''' when this template runs. The order of the AddParsedSubObject calls fixes both the rendered
    ''' order and each child's index. View state is matched against those indexes across postbacks,
    ''' so moving a control changes the markup and can misalign restored state.
    ''' </summary>
    <DebuggerNonUserCode()>
    Private Sub __BuildControl__control10(ByVal __ctrl As Control)
        Dim ctlHdntabid As HtmlInputHidden
        Dim ctlTxtDOB, ctlTxtAgeYears, ctlTxtAgeMonths, ctlTxtAgeDays, ctlTxtAddress1, ctlTxtAddress2, ctlTxtAddress3 As HtmlInputText
        Dim ctlLblPOBox As HtmlGenericControl
        Dim ctlTxtAddress4 As HtmlInputText
        Dim ctlTrCity As HtmlTableRow
        Dim ctlTxtPatientID As HtmlInputText
        Dim ctlTrRegion, ctlTrTaluk As HtmlTableRow
        Dim ctlLblState As HtmlGenericControl
        Dim ctlTxtState As HtmlInputText
        Dim ctlHidState As HtmlInputHidden
        Dim ctlCmbCOR As HtmlSelect
        Dim ctlTxtMobile As HtmlInputText
        Dim ctlHdnMobileNoFormat As HtmlInputHidden
        Dim ctlTxtNationality As HtmlInputText
        Dim ctlHidNationality, ctlHidUAE As HtmlInputHidden
        Dim ctlLblEmirates As HtmlGenericControl
        Dim ctlTxtEmiratesID As HtmlInputText
        Dim ctlHidEIDsessionid, ctlHidEIDpath, ctlHidEIDAimgpath, ctlHdnNationalIdFormat As HtmlInputHidden
        Dim ctlBtEIDAimg As HtmlInputButton
        Dim ctlLblresno As HtmlGenericControl
        Dim ctlTxtHomePhone As HtmlInputText
        Dim ctlChkNAEmail As CheckBox
        Dim ctlHidAutoDOB As HtmlInputHidden
        Dim ctlTxtEmail As HtmlInputText
        Dim ctlRegularExpressionValidator1 As RegularExpressionValidator
        Dim ctlTxtFax, ctlTxtService, ctlTxtScheme As HtmlInputText
        Dim ctlHidScheme As HtmlInputHidden
        Dim ctlTxtSourceInfo As HtmlInputText
        Dim ctlHidSourceInfo As HtmlInputHidden
        Dim ctlCmbvisastat As HtmlSelect
        Dim ctlCmbPatientType, ctlCmbtitle As DropDownList
        Dim ctlRadVVIP, ctlRadVIP, ctlRadnone As RadioButton
        Dim ctlImgPhoto As HtmlImage
        Dim ctlEIDABtn As HtmlAnchor
        Dim ctlTab1Contents, ctlTab2Contents As HtmlGenericControl
        Dim ctlBtnSave, ctlBtSex As HtmlInputButton
        Dim ctlTxtFirstName, ctlTxtMidname, ctlTxtSurname As HtmlInputText
        Dim ctlCmbGender As DropDownList
        ' Viewing the container through IParserAccessor lets AddParsedSubObject append each
        ' literal and control to its Controls collection in call order.
        Dim parser As IParserAccessor = __ctrl
        ' Emits the static markup stored in the page's string resource at offset 109499 with
        ' length 507, read through the pointer that FrameworkInitialize sets. The slices follow
        ' each other without gaps: the next one starts at 110006 = 109499 + 507, and the one after
        ' that at 111881 = 110006 + 1875. The inline LiteralControl strings in between are not
        ' taken from the resource, so editing them does not shift these offsets.
        parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(109499, 507, True))
        ctlHdntabid = __BuildControlhdntabid()
        parser.AddParsedSubObject(ctlHdntabid)
        parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(110006, 1875, True))
        ctlTxtPatientID = __BuildControltxtPatientID()
        parser.AddParsedSubObject(ctlTxtPatientID)
        ' Whitespace literals like this one only keep the rendered markup indented. Removing them
        ' changes the output text and the child indexes, but not the layout shown in the browser.
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                                                "))
        ctlHidUAE = __BuildControlhidUAE()
        parser.AddParsedSubObject(ctlHidUAE)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                                                "))
        ctlHidAutoDOB = __BuildControlhidAutoDOB()
        parser.AddParsedSubObject(ctlHidAutoDOB)
        parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(111881, 608, True))
        ctlCmbtitle = __BuildControlcmbtitle()
        parser.AddParsedSubObject(ctlCmbtitle)
        ' This literal closes the title cell and opens the next <td>, so the title drop-down sits
        ' alone in its cell and the three name inputs share the following one. Dropping it would
        ' leave the table markup unbalanced.
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                                            </td>" & vbCrLf & "                                                            <td>" & vbCrLf & "                                                                "))
        ctlTxtFirstName = __BuildControltxtFirstName()
        parser.AddParsedSubObject(ctlTxtFirstName)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & vbCrLf & "                                                                "))
        ctlTxtMidname = __BuildControltxtMidname()
        parser.AddParsedSubObject(ctlTxtMidname)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & vbCrLf & "                                                                "))
        ctlTxtSurname = __BuildControltxtSurname()
        parser.AddParsedSubObject(ctlTxtSurname)
        parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(112489, 514, True))
        ctlCmbGender = __BuildControlcmbGender()
        parser.AddParsedSubObject(ctlCmbGender)
        parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(113003, 363, True))
        ctlTxtDOB = __BuildControltxtDOB()
        parser.AddParsedSubObject(ctlTxtDOB)
        ' The "Age :" text and the Years and Months literals that follow place captions between
        ' the date-of-birth box and the three separate age inputs. The inputs are added in the
        ' order years, months, days.
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                                                    Age :&nbsp;" & vbCrLf & "                                                                        "))
        ctlTxtAgeYears = __BuildControltxtAgeYears()
        parser.AddParsedSubObject(ctlTxtAgeYears)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                                                            Years" & vbCrLf & "                                                                            "))
        ctlTxtAgeMonths = __BuildControltxtAgeMonths()
        parser.AddParsedSubObject(ctlTxtAgeMonths)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                                                            Months" & vbCrLf & "                                                                             "))
        ctlTxtAgeDays = __BuildControltxtAgeDays()
        parser.AddParsedSubObject(ctlTxtAgeDays)
        parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(113366, 877, True))
        ctlTxtAddress1 = __BuildControltxtAddress1()
        parser.AddParsedSubObject(ctlTxtAddress1)
        parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(114243, 318, True))
        ctlTxtAddress2 = __BuildControltxtAddress2()
        parser.AddParsedSubObject(ctlTxtAddress2)
        parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(114561, 467, True))
        ctlTxtAddress3 = __BuildControltxtAddress3()
        parser.AddParsedSubObject(ctlTxtAddress3)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                                                        </td>" & vbCrLf & "                                                                        <td>"))
        ctlLblPOBox = __BuildControllblPOBox()
        parser.AddParsedSubObject(ctlLblPOBox)
        parser.AddParsedSubObject(New LiteralControl("</td>" & vbCrLf & "                                                                        <td>" & vbCrLf & "                                                                            "))
        ctlTxtAddress4 = __BuildControltxtAddress4()
        parser.AddParsedSubObject(ctlTxtAddress4)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                                                        </td>" & vbCrLf & "                                                                    </tr>" & vbCrLf & "                                                                    "))
        ' The city, region and taluk rows are built as HtmlTableRow controls, unlike the
        ' surrounding rows, which are plain literal text. They sit between the address row and the
        ' state row.
        ctlTrCity = __BuildControltrCity()
        parser.AddParsedSubObject(ctlTrCity)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                                                    "))
        ctlTrRegion = __BuildControltrRegion()
        parser.AddParsedSubObject(ctlTrRegion)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                                                    "))
        ctlTrTaluk = __BuildControltrTaluk()
        parser.AddParsedSubObject(ctlTrTaluk)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                                                    <tr>" & vbCrLf & "                                                                        <td>" & vbCrLf & "                                                                            "))
        ctlLblState = __BuildControllblState()
        parser.AddParsedSubObject(ctlLblState)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                                                        </td>" & vbCrLf & "                                                                        <td>" & vbCrLf & "                                                                            "))
        ctlTxtState = __BuildControltxtState()
        parser.AddParsedSubObject(ctlTxtState)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                                                            "))
        ctlHidState = __BuildControlhidState()
        parser.AddParsedSubObject(ctlHidState)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                                                            "))
        ctlCmbCOR = __BuildControlcmbCOR()
        parser.AddParsedSubObject(ctlCmbCOR)
        parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(115028, 324, True))
        ctlTxtMobile = __BuildControltxtMobile()
        parser.AddParsedSubObject(ctlTxtMobile)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                                                                 "))
        ctlHdnMobileNoFormat = __BuildControlhdnMobileNoFormat()
        parser.AddParsedSubObject(ctlHdnMobileNoFormat)
        parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(115352, 478, True))
        ctlTxtNationality = __BuildControltxtNationality()
        parser.AddParsedSubObject(ctlTxtNationality)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                                                            "))
        ctlHidNationality = __BuildControlhidNationality()
        parser.AddParsedSubObject(ctlHidNationality)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                                                        </td>" & vbCrLf & "                                                                        <td>"))
        ctlLblEmirates = __BuildControllblEmirates()
        parser.AddParsedSubObject(ctlLblEmirates)
        parser.AddParsedSubObject(New LiteralControl("</td>" & vbCrLf & "                                                                        <td>" & vbCrLf & "                                                                            "))
        ' The national ID box is followed in the same cell by four hidden inputs and the hidden
        ' btEIDAimg button. Its onfocus script reads hdnNationalIdFormat, which is added a few
        ' calls later within this same container.
        ctlTxtEmiratesID = __BuildControltxtEmiratesID()
        parser.AddParsedSubObject(ctlTxtEmiratesID)
        parser.AddParsedSubObject(New LiteralControl(" " & vbCrLf & "                                                                            "))
        ctlHidEIDsessionid = __BuildControlhidEIDsessionid()
        parser.AddParsedSubObject(ctlHidEIDsessionid)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                                                            "))
        ctlHidEIDpath = __BuildControlhidEIDpath()
        parser.AddParsedSubObject(ctlHidEIDpath)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                                                            "))
        ctlHidEIDAimgpath = __BuildControlhidEIDAimgpath()
        parser.AddParsedSubObject(ctlHidEIDAimgpath)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                                                            "))
        ctlHdnNationalIdFormat = __BuildControlhdnNationalIdFormat()
        parser.AddParsedSubObject(ctlHdnNationalIdFormat)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                                                            "))
        ctlBtEIDAimg = __BuildControlbtEIDAimg()
        parser.AddParsedSubObject(ctlBtEIDAimg)
        parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(115830, 371, True))
        ctlLblresno = __BuildControllblresno()
        parser.AddParsedSubObject(ctlLblresno)
        parser.AddParsedSubObject(New LiteralControl("</td>" & vbCrLf & "                                                                        <td>" & vbCrLf & "                                                                            "))
        ctlTxtHomePhone = __BuildControltxtHomePhone()
        parser.AddParsedSubObject(ctlTxtHomePhone)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                                                        </td>" & vbCrLf & "                                                                        <td>Email ID" & vbCrLf & "                                                                            "))
        ctlChkNAEmail = __BuildControlchkNAEmail()
        parser.AddParsedSubObject(ctlChkNAEmail)
        parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(116201, 347, True))
        ctlTxtEmail = __BuildControltxtEmail()
        parser.AddParsedSubObject(ctlTxtEmail)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                                                            "))
        ' The validator is added right after txtEmail. Its ControlToValidate value "txtEmail" is
        ' resolved within the same naming container, and both controls live in this template.
        ctlRegularExpressionValidator1 = __BuildControlRegularExpressionValidator1()
        parser.AddParsedSubObject(ctlRegularExpressionValidator1)
        parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(116548, 535, True))
        ctlTxtFax = __BuildControltxtFax()
        parser.AddParsedSubObject(ctlTxtFax)
        parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(117083, 327, True))
        ctlTxtService = __BuildControltxtService()
        parser.AddParsedSubObject(ctlTxtService)
        parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(117410, 536, True))
        ctlTxtScheme = __BuildControltxtScheme()
        parser.AddParsedSubObject(ctlTxtScheme)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                                                            "))
        ctlHidScheme = __BuildControlhidScheme()
        parser.AddParsedSubObject(ctlHidScheme)
        parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(117946, 339, True))
        ctlTxtSourceInfo = __BuildControltxtSourceInfo()
        parser.AddParsedSubObject(ctlTxtSourceInfo)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                                                            "))
        ctlHidSourceInfo = __BuildControlhidSourceInfo()
        parser.AddParsedSubObject(ctlHidSourceInfo)
        parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(118285, 482, True))
        ctlCmbvisastat = __BuildControlcmbvisastat()
        parser.AddParsedSubObject(ctlCmbvisastat)
        parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(118767, 330, True))
        ctlCmbPatientType = __BuildControlcmbPatientType()
        parser.AddParsedSubObject(ctlCmbPatientType)
        parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(119097, 486, True))
        ctlRadVVIP = __BuildControlradVVIP()
        parser.AddParsedSubObject(ctlRadVVIP)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                                                            "))
        ctlRadVIP = __BuildControlradVIP()
        parser.AddParsedSubObject(ctlRadVIP)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                                                            "))
        ctlRadnone = __BuildControlradnone()
        parser.AddParsedSubObject(ctlRadnone)
        parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(119583, 1425, True))
        ctlImgPhoto = __BuildControlimgPhoto()
        parser.AddParsedSubObject(ctlImgPhoto)
        parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(121008, 574, True))
        ctlEIDABtn = __BuildControlEIDABtn()
        parser.AddParsedSubObject(ctlEIDABtn)
        parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(121582, 588, True))
        ' The two tab containers come after the photo and import controls and before the save
        ' button, so their contents render between those in the markup.
        ctlTab1Contents = __BuildControltab_1_contents()
        parser.AddParsedSubObject(ctlTab1Contents)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                "))
        ctlTab2Contents = __BuildControltab_2_contents()
        parser.AddParsedSubObject(ctlTab2Contents)
        parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(122170, 546, True))
        ' The save button and the hidden btSex button close the template. They follow every input
        ' and are followed only by the literal that closes the right-hand div.
        ctlBtnSave = __BuildControlbtnSave()
        parser.AddParsedSubObject(ctlBtnSave)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                    "))
        ctlBtSex = __BuildControlbtSex()
        parser.AddParsedSubObject(ctlBtSex)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                </div>" & vbCrLf & "                <!--- End of RightDiv ----->" & vbCrLf & "            "))
    End Sub

    ''' <summary>
    ''' Creates UpdatePanel2 and gives it a CompiledTemplateBuilder over __BuildControl__control10
    ''' as its ContentTemplate. That template runs only when the panel instantiates its content, not
    ''' here. Until then the members for the controls inside, such as txtEmiratesID and btnSave,
    ''' remain Nothing. Because the form fields live inside this panel, postbacks they raise, such
    ''' as cmbPatientType's AutoPostBack, are handled as partial updates of this panel when partial
    ''' rendering is on.
    ''' </summary>
    <DebuggerNonUserCode()>
    Private Function __BuildControlUpdatePanel2() As UpdatePanel
        Dim result As UpdatePanel
        Dim panel As UpdatePanel = New UpdatePanel()
        UpdatePanel2 = panel
        panel.ContentTemplate = New CompiledTemplateBuilder(New BuildTemplateMethod(AddressOf __BuildControl__control10))
        panel.ID = "UpdatePanel2"
        result = panel
        Return result
    End Function

    ''' <summary>
    ''' Builds form1 with three children in a fixed order: ScriptManager1, then updateProgress2,
    ''' then UpdatePanel2. The ScriptManager must come first because the framework requires it to
    ''' appear before any control that needs it, and UpdatePanel and UpdateProgress both do. Moving
    ''' it after the panel makes the page fail at run time.
    ''' </summary>
    <DebuggerNonUserCode()>
    Private Function __BuildControlform1() As HtmlForm
        Dim result As HtmlForm
        Dim form As HtmlForm = New HtmlForm()
        form1 = form
        form.ID = "form1"
        Dim ctlScriptManager1 As ScriptManager
        Dim ctlUpdateProgress2 As UpdateProgress
        Dim ctlUpdatePanel2 As UpdatePanel
        Dim parser As IParserAccessor = form
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "    "))
        ctlScriptManager1 = __BuildControlScriptManager1()
        parser.AddParsedSubObject(ctlScriptManager1)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "        "))
        ctlUpdateProgress2 = __BuildControlupdateProgress2()
        parser.AddParsedSubObject(ctlUpdateProgress2)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & vbCrLf & "        "))
        ctlUpdatePanel2 = __BuildControlUpdatePanel2()
        parser.AddParsedSubObject(ctlUpdatePanel2)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "    "))
        result = form
        Return result
    End Function

    ''' <summary>
    ''' Builds the page's top-level tree in render order. It adds a literal with the XHTML doctype
    ''' and opening html tag, the head control, a literal opening body, the form, and finally a
    ''' literal closing body and html. Everything the page renders hangs off this sequence.
    ''' </summary>
    <DebuggerNonUserCode()>
    Private Sub __BuildControlTree(ByVal __ctrl As op_patientediting_aspx)
        ' InitializeCulture runs before any control is created, so any culture settings it applies
        ' are already in effect while the builders run.
        InitializeCulture()
        Dim ctlHead1 As HtmlHead
        Dim ctlForm1 As HtmlForm
        Dim parser As IParserAccessor = __ctrl
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & vbCrLf & "<!DOCTYPE html PUBLIC ""-//W3C//DTD XHTML 1.0 Transitional//EN"" ""http://www.w3.org/TR/xhtml1/DTD/xhtml1-transitional.dtd"">" & vbCrLf & vbCrLf & "<html xmlns=""http://www.w3.org/1999/xhtml"">" & vbCrLf))
        ctlHead1 = __BuildControlHead1()
        parser.AddParsedSubObject(ctlHead1)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "<body>" & vbCrLf & "    "))
        ctlForm1 = __BuildControlform1()
        parser.AddParsedSubObject(ctlForm1)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "</body>" & vbCrLf & "</html>" & vbCrLf))
    End Sub

    ''' <summary>
    ''' Initialization hook that the page framework calls before the lifecycle events, and the order
    ''' inside it matters. The base call comes first. The string resource pointer has to be set
    ''' before __BuildControlTree, because every CreateResourceBasedLiteralControl call reads from
    ''' it. File dependencies are registered once the tree exists, and request validation is
    ''' switched on last.
    ''' </summary>
    <DebuggerNonUserCode()>
    Protected Overrides Sub FrameworkInitialize()
        MyBase.FrameworkInitialize()
        ' The offset 0 makes the resource offsets used in the builders, such as 109499, count from
        ' the start of __stringResource.
        Me.SetStringResourcePointer(__stringResource, 0)
        __BuildControlTree(Me)
        ' Records the page's list of file dependencies with the page framework.
        AddWrappedFileDependencies(__fileDependencies)
        ' Turns on request validation for form, query-string and cookie values. The checks happen
        ' lazily, when those collections are first read, so page code that reads posted fields
        ' gets an HttpRequestValidationException if input looks like markup.
        Request.ValidateInput()
    End Sub

    ''' <summary>
    ''' Returns a fixed integer that identifies this page type to the page framework, which uses it,
    ''' among other things, when checking posted-back view state. The value depends on no instance
    ''' state.
    ''' </summary>
    <DebuggerNonUserCode()>
    Public Overrides Function GetTypeHashCode() As Integer
        Return -1604096360
    End Function

    ''' <summary>
    ''' Hands each request to the base page unchanged. The base page runs the whole lifecycle, which
    ''' starts with FrameworkInitialize above.
    ''' </summary>
    <DebuggerNonUserCode()>
    Public Overrides Sub ProcessRequest(ByVal context As System.Web.HttpContext)
        MyBase.ProcessRequest(context)
    End Sub
End Class
End Namespace
