Namespace ASP
    Partial Public Class op_patientediting_aspx
        Inherits Global.OP_PatientEditing

        ''' <summary>
        ''' Builds the first tab's panel, a div with id tab_1_contents, holding the patient's
        ''' personal, employment, family, relative and address inputs with static HTML between them.
        ''' Each child comes from its own __BuildControl method and is appended through
        ''' IParserAccessor, so the append order is the render order. The DebuggerNonUserCode
        ''' attribute makes the debugger treat the method as non-user code, so Just My Code stepping
        ''' passes over it.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControltab_1_contents() As Global.System.Web.UI.HtmlControls.HtmlGenericControl
            Dim ctl As Global.System.Web.UI.HtmlControls.HtmlGenericControl = New Global.System.Web.UI.HtmlControls.HtmlGenericControl("div")
            ' Assigned to the page field before any child is added, so the instance that field
            ' exposes is the one that receives the children below.
            tab_1_contents = ctl
            ' Makes this page the div's TemplateControl, so the div is resolved against this page.
            ctl.TemplateControl = Me
            ctl.ID = "tab_1_contents"
            ' SetAttribute writes a raw HTML attribute that the div renders unchanged. The
            ' tab_contents class is shared with the second tab's div, so stylesheets or scripts
            ' selecting by that class treat both panels alike.
            CType(ctl, Global.System.Web.UI.IAttributeAccessor).SetAttribute("class", "tab_contents")
            ' These locals only hold each child between its build call and its AddParsedSubObject
            ' call. The builders shown in this file also store their control in a page field.
            Dim ctlTxtOccupation, ctlTxtEmpRelation As Global.System.Web.UI.HtmlControls.HtmlInputText
            Dim ctlHidEmpRelation As Global.System.Web.UI.HtmlControls.HtmlInputHidden
            Dim ctlTxtLangSpoken, ctlTxtBloodGroup As Global.System.Web.UI.HtmlControls.HtmlInputText
            Dim ctlHidBloodGroup As Global.System.Web.UI.HtmlControls.HtmlInputHidden
            Dim ctlTxtGuardian, ctlTxtGuardRelation As Global.System.Web.UI.HtmlControls.HtmlInputText
            Dim ctlHidGuardRelation As Global.System.Web.UI.HtmlControls.HtmlInputHidden
            Dim ctlTxtFatherName, ctlTxtMotherName As Global.System.Web.UI.HtmlControls.HtmlInputText
            Dim ctlHidOccupation As Global.System.Web.UI.HtmlControls.HtmlInputHidden
            Dim ctlTxtPtAnnIncome, ctlTxtReligion As Global.System.Web.UI.HtmlControls.HtmlInputText
            Dim ctlHidReligion As Global.System.Web.UI.HtmlControls.HtmlInputHidden
            Dim ctlTxtOffEmpId, ctlTxtMaritalStatus As Global.System.Web.UI.HtmlControls.HtmlInputText
            Dim ctlHidMaritalStatus As Global.System.Web.UI.HtmlControls.HtmlInputHidden
            Dim ctlTxtSpouse, ctlTxtSpOccupation As Global.System.Web.UI.HtmlControls.HtmlInputText
            Dim ctlHidSpOccupation As Global.System.Web.UI.HtmlControls.HtmlInputHidden
            Dim ctlTxtSpBloodGroup As Global.System.Web.UI.HtmlControls.HtmlInputText
            Dim ctlChkRetired As Global.System.Web.UI.WebControls.CheckBox
            Dim ctlHidSpBloodGroup As Global.System.Web.UI.HtmlControls.HtmlInputHidden
            Dim ctlLblPatient, ctlLblSpouse As Global.System.Web.UI.HtmlControls.HtmlGenericControl
            Dim ctlDdlPtRhStatus, ctlDdlSpRhStatus As Global.System.Web.UI.WebControls.DropDownList
            Dim ctlTxtPtAge, ctlTxtSpAge, ctlTxtPtEducation, ctlTxtSpEducation, ctlTxtRelativeName, ctlTxtWorkPlace As Global.System.Web.UI.HtmlControls.HtmlInputText
            Dim ctlCmbRelativeGender As Global.System.Web.UI.WebControls.DropDownList
            Dim ctlTxtRelativeAge, ctlTxtRelativePhone, ctlTxtRelation As Global.System.Web.UI.HtmlControls.HtmlInputText
            Dim ctlHidRelation As Global.System.Web.UI.HtmlControls.HtmlInputHidden
            Dim ctlTxtPrAdd1 As Global.System.Web.UI.HtmlControls.HtmlInputText
            Dim ctlChkCopy As Global.System.Web.UI.WebControls.CheckBox
            Dim ctlTxtPrAdd2, ctlTxtPrAdd3, ctlTxtPrAdd4, ctlTxtOrganisation, ctlTxtPrRegion As Global.System.Web.UI.HtmlControls.HtmlInputText
            Dim ctlHidPrRegion As Global.System.Web.UI.HtmlControls.HtmlInputHidden
            Dim ctlTxtPrPincode, ctlTxtPrTaluk As Global.System.Web.UI.HtmlControls.HtmlInputText
            Dim ctlHidPrTaluk As Global.System.Web.UI.HtmlControls.HtmlInputHidden
            Dim ctlTxtPrDistrict As Global.System.Web.UI.HtmlControls.HtmlInputText
            Dim ctlHidPrDistrict As Global.System.Web.UI.HtmlControls.HtmlInputHidden
            Dim ctlLblPrState As Global.System.Web.UI.HtmlControls.HtmlGenericControl
            Dim ctlTxtPrState As Global.System.Web.UI.HtmlControls.HtmlInputText
            Dim ctlHidPrState, ctlHidOrganisation As Global.System.Web.UI.HtmlControls.HtmlInputHidden
            Dim ctlLblPrPhone As Global.System.Web.UI.HtmlControls.HtmlGenericControl
            Dim ctlTxtPrPhone, ctlTxtDesignation As Global.System.Web.UI.HtmlControls.HtmlInputText
            Dim ctlTr1 As Global.System.Web.UI.HtmlControls.HtmlTableRow
            Dim ctlTxtEmpID As Global.System.Web.UI.HtmlControls.HtmlInputText
            ' Children are added as if parsed from markup. AddParsedSubObject appends each one to
            ' the div's Controls collection in call order, so moving a call moves that field
            ' within the rendered HTML.
            Dim parser As Global.System.Web.UI.IParserAccessor = ctl
            ' CreateResourceBasedLiteralControl takes an offset and a length into the page's
            ' string resource and returns a literal holding that slice of static HTML; True marks
            ' the slice as ASCII-only. The chunks run back to back: 82650 + 779 = 83429, where the
            ' chunk at the next resource call begins.
            parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(82650, 779, True))
            ctlTxtOccupation = __BuildControltxtOccupation()
            parser.AddParsedSubObject(ctlTxtOccupation)
            ' This whitespace-only literal keeps the line break and indentation between the text
            ' box and its hidden input. Removing it changes only spacing in the output.
            parser.AddParsedSubObject(New Global.System.Web.UI.LiteralControl(vbCrLf & "                                                                "))
            ' The hidden input follows its visible text box with only whitespace between them. The
            ' other hid* fields in this panel use the same pairing.
            ctlHidOccupation = __BuildControlhidOccupation()
            parser.AddParsedSubObject(ctlHidOccupation)
            parser.AddParsedSubObject(New Global.System.Web.UI.LiteralControl(vbCrLf & "                                                                "))
            ' chkRetired shares the occupation pair's cell, since no literal between them closes
            ' that cell.
            ctlChkRetired = __BuildControlchkRetired()
            parser.AddParsedSubObject(ctlChkRetired)
            parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(83429, 552, True))
            ctlTxtWorkPlace = __BuildControltxtWorkPlace()
            parser.AddParsedSubObject(ctlTxtWorkPlace)
            parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(83981, 495, True))
            ' The organisation text box and its hidden input form another text-plus-hidden pair in
            ' one cell.
            ctlTxtOrganisation = __BuildControltxtOrganisation()
            parser.AddParsedSubObject(ctlTxtOrganisation)
            parser.AddParsedSubObject(New Global.System.Web.UI.LiteralControl(vbCrLf & "                                                                "))
            ctlHidOrganisation = __BuildControlhidOrganisation()
            parser.AddParsedSubObject(ctlHidOrganisation)
            parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(84476, 494, True))
            ctlTxtDesignation = __BuildControltxtDesignation()
            parser.AddParsedSubObject(ctlTxtDesignation)
            ' This literal closes the current cell and row, so tr1 below is emitted as a complete
            ' row of its own between two rows of static markup. Its cells come from
            ' __BuildControltr1, not from here.
            parser.AddParsedSubObject(New Global.System.Web.UI.LiteralControl("                                                            " & vbCrLf & "                                                            </td>" & vbCrLf & "                                                        </tr>" & vbCrLf & "                                                        "))
            ctlTr1 = __BuildControltr1()
            parser.AddParsedSubObject(ctlTr1)
            ' Static markup resumes after the tr1 row. 84970 equals 84476 + 494, the end of the
            ' chunk before txtDesignation, so inserting the row skipped no HTML.
            parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(84970, 370, True))
            ctlTxtEmpID = __BuildControltxtEmpID()
            parser.AddParsedSubObject(ctlTxtEmpID)
            ' The "Emp. Relation" caption is written inline here rather than in a resource chunk,
            ' so changing it means editing this string.
            parser.AddParsedSubObject(New Global.System.Web.UI.LiteralControl(vbCrLf & "                                                                Emp. Relation" & vbCrLf & "                                                                "))
            ctlTxtEmpRelation = __BuildControltxtEmpRelation()
            parser.AddParsedSubObject(ctlTxtEmpRelation)
            parser.AddParsedSubObject(New Global.System.Web.UI.LiteralControl(vbCrLf & "                                                                "))
            ctlHidEmpRelation = __BuildControlhidEmpRelation()
            parser.AddParsedSubObject(ctlHidEmpRelation)
            ' The resource chunks between builder calls carry table markup and captions. A control
            ' moved into a different gap lands in a different cell or row.
            parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(85340, 870, True))
            ctlTxtLangSpoken = __BuildControltxtLangSpoken()
            parser.AddParsedSubObject(ctlTxtLangSpoken)
            ' The spoken-language box has no hidden companion, while blood group right after it
            ' follows the text-plus-hidden pattern.
            parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(86210, 496, True))
            ctlTxtBloodGroup = __BuildControltxtBloodGroup()
            parser.AddParsedSubObject(ctlTxtBloodGroup)
            parser.AddParsedSubObject(New Global.System.Web.UI.LiteralControl(vbCrLf & "                                                                "))
            ctlHidBloodGroup = __BuildControlhidBloodGroup()
            parser.AddParsedSubObject(ctlHidBloodGroup)
            parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(86706, 813, True))
            ctlTxtGuardian = __BuildControltxtGuardian()
            parser.AddParsedSubObject(ctlTxtGuardian)
            ' Guardian name, guardian relation text and its hidden input share one cell, with the
            ' "Relation" caption written inline between them.
            parser.AddParsedSubObject(New Global.System.Web.UI.LiteralControl(vbCrLf & "                                                                    Relation" & vbCrLf & "                                                                    "))
            ctlTxtGuardRelation = __BuildControltxtGuardRelation()
            parser.AddParsedSubObject(ctlTxtGuardRelation)
            parser.AddParsedSubObject(New Global.System.Web.UI.LiteralControl(vbCrLf & "                                                                    "))
            ctlHidGuardRelation = __BuildControlhidGuardRelation()
            parser.AddParsedSubObject(ctlHidGuardRelation)
            parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(87519, 496, True))
            ctlTxtFatherName = __BuildControltxtfathername()
            parser.AddParsedSubObject(ctlTxtFatherName)
            parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(88015, 496, True))
            ctlTxtMotherName = __BuildControltxtmothername()
            parser.AddParsedSubObject(ctlTxtMotherName)
            parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(88511, 496, True))
            ctlTxtPtAnnIncome = __BuildControltxtPtAnnIncome()
            parser.AddParsedSubObject(ctlTxtPtAnnIncome)
            parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(89007, 491, True))
            ctlTxtReligion = __BuildControltxtReligion()
            parser.AddParsedSubObject(ctlTxtReligion)
            parser.AddParsedSubObject(New Global.System.Web.UI.LiteralControl(vbCrLf & "                                                                "))
            ctlHidReligion = __BuildControlhidReligion()
            parser.AddParsedSubObject(ctlHidReligion)
            parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(89498, 820, True))
            ' txtOffEmpId stands alone between two chunks. The earlier txtEmpID is instead
            ' followed in the same cell by the employee relation pair.
            ctlTxtOffEmpId = __BuildControltxtOffEmpId()
            parser.AddParsedSubObject(ctlTxtOffEmpId)
            parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(90318, 853, True))
            ctlTxtMaritalStatus = __BuildControltxtMaritalStatus()
            parser.AddParsedSubObject(ctlTxtMaritalStatus)
            parser.AddParsedSubObject(New Global.System.Web.UI.LiteralControl(vbCrLf & "                                                                "))
            ctlHidMaritalStatus = __BuildControlhidMaritalStatus()
            parser.AddParsedSubObject(ctlHidMaritalStatus)
            parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(91171, 490, True))
            ctlTxtSpouse = __BuildControltxtSpouse()
            parser.AddParsedSubObject(ctlTxtSpouse)
            parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(91661, 563, True))
            ctlTxtSpOccupation = __BuildControltxtSpOccupation()
            parser.AddParsedSubObject(ctlTxtSpOccupation)
            parser.AddParsedSubObject(New Global.System.Web.UI.LiteralControl(" " & vbCrLf & "                                                                "))
            ctlHidSpOccupation = __BuildControlhidSpOccupation()
            parser.AddParsedSubObject(ctlHidSpOccupation)
            parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(92224, 562, True))
            ctlTxtSpBloodGroup = __BuildControltxtSpBloodGroup()
            parser.AddParsedSubObject(ctlTxtSpBloodGroup)
            parser.AddParsedSubObject(New Global.System.Web.UI.LiteralControl("                                                            " & vbCrLf & "                                                                "))
            ctlHidSpBloodGroup = __BuildControlhidSpBloodGroup()
            parser.AddParsedSubObject(ctlHidSpBloodGroup)
            parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(92786, 773, True))
            ' From here, patient and spouse values are laid out in two columns. Each patient
            ' control is followed by a literal that closes its cell and opens the next, then by
            ' the matching spouse control; this holds for the label, Rh status, age and education
            ' rows.
            ctlLblPatient = __BuildControllblPatient()
            parser.AddParsedSubObject(ctlLblPatient)
            ' The 35% width is set on the spouse cell here; the patient cell's attributes come
            ' from the chunk before lblPatient.
            parser.AddParsedSubObject(New Global.System.Web.UI.LiteralControl(vbCrLf & "                                                                        </td>" & vbCrLf & "                                                                        <td style=""width:35%"">"))
            ctlLblSpouse = __BuildControllblSpouse()
            parser.AddParsedSubObject(ctlLblSpouse)
            parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(93559, 503, True))
            ' The Rh status pair are DropDownList web controls, unlike the HTML text inputs around
            ' them.
            ctlDdlPtRhStatus = __BuildControlddlPtRhStatus()
            parser.AddParsedSubObject(ctlDdlPtRhStatus)
            parser.AddParsedSubObject(New Global.System.Web.UI.LiteralControl(vbCrLf & "                                                                        </td>" & vbCrLf & "                                                                        <td>" & vbCrLf & "                                                                            "))
            ctlDdlSpRhStatus = __BuildControlddlSpRhStatus()
            parser.AddParsedSubObject(ctlDdlSpRhStatus)
            parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(94062, 511, True))
            ctlTxtPtAge = __BuildControltxtPtAge()
            parser.AddParsedSubObject(ctlTxtPtAge)
            parser.AddParsedSubObject(New Global.System.Web.UI.LiteralControl("   " & vbCrLf & "                                                                        </td>" & vbCrLf & "                                                                        <td>" & vbCrLf & "                                                                            "))
            ctlTxtSpAge = __BuildControltxtSpAge()
            parser.AddParsedSubObject(ctlTxtSpAge)
            parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(94573, 515, True))
            ctlTxtPtEducation = __BuildControltxtPtEducation()
            parser.AddParsedSubObject(ctlTxtPtEducation)
            parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(95088, 307, True))
            ctlTxtSpEducation = __BuildControltxtSpEducation()
            parser.AddParsedSubObject(ctlTxtSpEducation)
            parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(95395, 1114, True))
            ctlTxtRelativeName = __BuildControltxtRelativeName()
            parser.AddParsedSubObject(ctlTxtRelativeName)
            parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(96509, 501, True))
            ' cmbRelativeGender is a DropDownList, while the relative's name, age, phone and
            ' relation are text inputs. The inline "Relative's Age" caption right after it puts
            ' gender and age in one cell.
            ctlCmbRelativeGender = __BuildControlcmbRelativeGender()
            parser.AddParsedSubObject(ctlCmbRelativeGender)
            parser.AddParsedSubObject(New Global.System.Web.UI.LiteralControl(vbCrLf & "                                                                Relative's Age" & vbCrLf & "                                                                "))
            ctlTxtRelativeAge = __BuildControltxtRelativeAge()
            parser.AddParsedSubObject(ctlTxtRelativeAge)
            parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(97010, 575, True))
            ctlTxtRelativePhone = __BuildControltxtRelativePhone()
            parser.AddParsedSubObject(ctlTxtRelativePhone)
            parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(97585, 496, True))
            ctlTxtRelation = __BuildControltxtRelation()
            parser.AddParsedSubObject(ctlTxtRelation)
            parser.AddParsedSubObject(New Global.System.Web.UI.LiteralControl(vbCrLf & "                                                                "))
            ctlHidRelation = __BuildControlhidRelation()
            parser.AddParsedSubObject(ctlHidRelation)
            parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(98081, 814, True))
            ctlTxtPrAdd1 = __BuildControltxtPrAdd1()
            parser.AddParsedSubObject(ctlTxtPrAdd1)
            parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(98895, 285, True))
            ctlChkCopy = __BuildControlchkCopy()
            parser.AddParsedSubObject(ctlChkCopy)
            parser.AddParsedSubObject(New Global.System.Web.UI.LiteralControl("  </td>" & vbCrLf & "                                                            <td>" & vbCrLf & "                                                                "))
            ctlTxtPrAdd2 = __BuildControltxtPrAdd2()
            parser.AddParsedSubObject(ctlTxtPrAdd2)
            parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(99180, 437, True))
            ctlTxtPrAdd3 = __BuildControltxtPrAdd3()
            parser.AddParsedSubObject(ctlTxtPrAdd3)
            parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(99617, 437, True))
            ctlTxtPrAdd4 = __BuildControltxtPrAdd4()
            parser.AddParsedSubObject(ctlTxtPrAdd4)
            parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(100054, 505, True))
            ctlTxtPrRegion = __BuildControltxtPrRegion()
            parser.AddParsedSubObject(ctlTxtPrRegion)
            parser.AddParsedSubObject(New Global.System.Web.UI.LiteralControl(vbCrLf & "                                                                    "))
            ctlHidPrRegion = __BuildControlhidPrRegion()
            parser.AddParsedSubObject(ctlHidPrRegion)
            ' Region and pincode share one cell, with "Pincode" written inline. Taluk and district
            ' below follow the same pattern with "District".
            parser.AddParsedSubObject(New Global.System.Web.UI.LiteralControl(vbCrLf & "                                                                    Pincode" & vbCrLf & "                                                                "))
            ctlTxtPrPincode = __BuildControltxtPrPincode()
            parser.AddParsedSubObject(ctlTxtPrPincode)
            parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(100559, 507, True))
            ctlTxtPrTaluk = __BuildControltxtPrTaluk()
            parser.AddParsedSubObject(ctlTxtPrTaluk)
            parser.AddParsedSubObject(New Global.System.Web.UI.LiteralControl(vbCrLf & "                                                                    "))
            ctlHidPrTaluk = __BuildControlhidPrTaluk()
            parser.AddParsedSubObject(ctlHidPrTaluk)
            parser.AddParsedSubObject(New Global.System.Web.UI.LiteralControl(vbCrLf & "                                                                    District" & vbCrLf & "                                                                "))
            ctlTxtPrDistrict = __BuildControltxtPrDistrict()
            parser.AddParsedSubObject(ctlTxtPrDistrict)
            parser.AddParsedSubObject(New Global.System.Web.UI.LiteralControl(vbCrLf & "                                                                    "))
            ctlHidPrDistrict = __BuildControlhidPrDistrict()
            parser.AddParsedSubObject(ctlHidPrDistrict)
            parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(101066, 285, True))
            ' lblPrState is a server-side generic control, so code can change its content or
            ' visibility, unlike the captions held in the resource chunks.
            ctlLblPrState = __BuildControllblPrState()
            parser.AddParsedSubObject(ctlLblPrState)
            ' The state caption sits in its own cell. The state box, its hidden input, the phone
            ' label and the phone box all go into the next cell.
            parser.AddParsedSubObject(New Global.System.Web.UI.LiteralControl(vbCrLf & "                                                            </td>" & vbCrLf & "                                                            <td>" & vbCrLf & "                                                                "))
            ctlTxtPrState = __BuildControltxtPrState()
            parser.AddParsedSubObject(ctlTxtPrState)
            parser.AddParsedSubObject(New Global.System.Web.UI.LiteralControl(vbCrLf & "                                                                    "))
            ctlHidPrState = __BuildControlhidPrState()
            parser.AddParsedSubObject(ctlHidPrState)
            parser.AddParsedSubObject(New Global.System.Web.UI.LiteralControl(vbCrLf & "                                                                    "))
            ctlLblPrPhone = __BuildControllblPrPhone()
            parser.AddParsedSubObject(ctlLblPrPhone)
            parser.AddParsedSubObject(New Global.System.Web.UI.LiteralControl(vbCrLf & "                                                                "))
            ctlTxtPrPhone = __BuildControltxtPrPhone()
            parser.AddParsedSubObject(ctlTxtPrPhone)
            ' The last chunk closes the panel's markup. 101351 + 487 = 101838, exactly where the
            ' second tab's first chunk starts, so the two panels read one continuous run of the
            ' resource.
            parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(101351, 487, True))
            ' The filled div is returned unattached; this method does not place it in the page
            ' tree, so the caller decides where the first tab appears.
            Return ctl
        End Function

        ''' <summary>
        ''' Creates the foreigner check box for the second tab and stores it in the chkforeigner
        ''' page field. ApplyStyleSheetSkin runs first, so any property set after it takes
        ''' precedence over the value the page's stylesheet theme skin supplies for that property.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControlchkforeigner() As Global.System.Web.UI.WebControls.CheckBox
            Dim ctl As Global.System.Web.UI.WebControls.CheckBox = New Global.System.Web.UI.WebControls.CheckBox()
            chkforeigner = ctl
            ctl.ApplyStyleSheetSkin(Me)
            ctl.ID = "chkforeigner"
            ' Starts unchecked. On a postback, the posted form state is loaded later in the page
            ' lifecycle and decides the final value.
            ctl.Checked = False
            Return ctl
        End Function

        ''' <summary>
        ''' Builds the nationality text box for the second tab: at most 40 characters, half the
        ''' cell's width, browser autocomplete off and a placeholder hint. The control is kept in
        ''' the txtFNationality page field.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControltxtFNationality() As Global.System.Web.UI.HtmlControls.HtmlInputText
            Dim ctl As Global.System.Web.UI.HtmlControls.HtmlInputText = New Global.System.Web.UI.HtmlControls.HtmlInputText()
            txtFNationality = ctl
            CType(ctl, Global.System.Web.UI.IAttributeAccessor).SetAttribute("type", "text")
            ctl.ID = "txtFNationality"
            ctl.Name = "txtFNationality"
            CType(ctl, Global.System.Web.UI.IAttributeAccessor).SetAttribute("style", "width: 50%;")
            ' MaxLength renders as the maxlength attribute, which limits typing in the browser.
            ' This setting does not cut a posted value down to 40 characters on the server.
            ctl.MaxLength = 40
            CType(ctl, Global.System.Web.UI.IAttributeAccessor).SetAttribute("autocomplete", "off")
            CType(ctl, Global.System.Web.UI.IAttributeAccessor).SetAttribute("placeholder", "Nationality")
            CType(ctl, Global.System.Web.UI.IAttributeAccessor).SetAttribute("class", "NewText")
            Return ctl
        End Function

        ''' <summary>
        ''' Builds the hidden input that accompanies txtFNationality. It is given only an ID and a
        ''' type, so its value comes solely from whatever code sets it.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControlhidFNationality() As Global.System.Web.UI.HtmlControls.HtmlInputHidden
            Dim ctl As Global.System.Web.UI.HtmlControls.HtmlInputHidden = New Global.System.Web.UI.HtmlControls.HtmlInputHidden()
            hidFNationality = ctl
            ctl.ID = "hidFNationality"
            CType(ctl, Global.System.Web.UI.IAttributeAccessor).SetAttribute("type", "hidden")
            Return ctl
        End Function

        ''' <summary>
        ''' Builds the passport number box: 40 characters, 70% width, with every keypress routed
        ''' through the client-side alpha function. Returning false from an onkeypress handler
        ''' cancels the keystroke, so which characters are accepted depends entirely on what alpha
        ''' returns.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControltxtPassportNo() As Global.System.Web.UI.HtmlControls.HtmlInputText
            Dim ctl As Global.System.Web.UI.HtmlControls.HtmlInputText = New Global.System.Web.UI.HtmlControls.HtmlInputText()
            txtPassportNo = ctl
            CType(ctl, Global.System.Web.UI.IAttributeAccessor).SetAttribute("type", "text")
            ctl.ID = "txtPassportNo"
            ctl.Name = "txtPassportNo"
            CType(ctl, Global.System.Web.UI.IAttributeAccessor).SetAttribute("placeholder", "PassportNo")
            CType(ctl, Global.System.Web.UI.IAttributeAccessor).SetAttribute("onkeypress", "return alpha(event)")
            CType(ctl, Global.System.Web.UI.IAttributeAccessor).SetAttribute("style", "width: 70%;")
            ctl.MaxLength = 40
            CType(ctl, Global.System.Web.UI.IAttributeAccessor).SetAttribute("autocomplete", "off")
            CType(ctl, Global.System.Web.UI.IAttributeAccessor).SetAttribute("class", "NewText")
            Return ctl
        End Function

        ''' <summary>
        ''' Builds the issued-place box. The CSS text-transform only displays the text in capitals.
        ''' The submitted value keeps the case the user typed, so anything needing capitals must
        ''' convert it itself.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControltxtIssuedPlace() As Global.System.Web.UI.HtmlControls.HtmlInputText
            Dim ctl As Global.System.Web.UI.HtmlControls.HtmlInputText = New Global.System.Web.UI.HtmlControls.HtmlInputText()
            txtIssuedPlace = ctl
            CType(ctl, Global.System.Web.UI.IAttributeAccessor).SetAttribute("type", "text")
            ctl.ID = "txtIssuedPlace"
            ctl.Name = "txtIssuedPlace"
            CType(ctl, Global.System.Web.UI.IAttributeAccessor).SetAttribute("placeholder", "Issued Place")
            CType(ctl, Global.System.Web.UI.IAttributeAccessor).SetAttribute("style", "width: 70%; text-transform: uppercase;")
            ctl.MaxLength = 40
            CType(ctl, Global.System.Web.UI.IAttributeAccessor).SetAttribute("autocomplete", "off")
            CType(ctl, Global.System.Web.UI.IAttributeAccessor).SetAttribute("class", "NewText")
            Return ctl
        End Function

        ''' <summary>
        ''' Builds the passport issue date box. Its MaxLength of 10 fits the DD/MM/YYYY pattern
        ''' exactly: two day digits, a slash, two month digits, a slash and four year digits give 2
        ''' + 1 + 2 + 1 + 4 = 10.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControltxtIssuedDate() As Global.System.Web.UI.HtmlControls.HtmlInputText
            Dim ctl As Global.System.Web.UI.HtmlControls.HtmlInputText = New Global.System.Web.UI.HtmlControls.HtmlInputText()
            txtIssuedDate = ctl
            CType(ctl, Global.System.Web.UI.IAttributeAccessor).SetAttribute("type", "text")
            ctl.ID = "txtIssuedDate"
            ctl.Name = "txtIssuedDate"
            CType(ctl, Global.System.Web.UI.IAttributeAccessor).SetAttribute("placeholder", "DD/MM/YYYY")
            CType(ctl, Global.System.Web.UI.IAttributeAccessor).SetAttribute("style", "width: 100px;")
            CType(ctl, Global.System.Web.UI.IAttributeAccessor).SetAttribute("autocomplete", "off")
            ctl.MaxLength = 10
            ' The datefortxt class sits next to NewText on all four date boxes in this tab, so
            ' styles or scripts keyed to that class reach every date field here.
            CType(ctl, Global.System.Web.UI.IAttributeAccessor).SetAttribute("class", "NewText datefortxt")
            ' On focus, the NewCal picker is opened with this box's ID and the ddmmyyyy format.
            ' The ID string must equal the ID set above, or the picker looks for an element that
            ' is not this box.
            CType(ctl, Global.System.Web.UI.IAttributeAccessor).SetAttribute("onfocus", "javascript:NewCal('txtIssuedDate','ddmmyyyy')")
            Return ctl
        End Function

        ''' <summary>
        ''' Builds the passport expiry date box. It is shaped like txtIssuedDate, with the same
        ''' 10-character limit, placeholder and classes.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControltxtExpDate() As Global.System.Web.UI.HtmlControls.HtmlInputText
            Dim ctl As Global.System.Web.UI.HtmlControls.HtmlInputText = New Global.System.Web.UI.HtmlControls.HtmlInputText()
            txtExpDate = ctl
            CType(ctl, Global.System.Web.UI.IAttributeAccessor).SetAttribute("type", "text")
            ctl.ID = "txtExpDate"
            ctl.Name = "txtExpDate"
            CType(ctl, Global.System.Web.UI.IAttributeAccessor).SetAttribute("placeholder", "DD/MM/YYYY")
            CType(ctl, Global.System.Web.UI.IAttributeAccessor).SetAttribute("style", "width: 100px;")
            CType(ctl, Global.System.Web.UI.IAttributeAccessor).SetAttribute("autocomplete", "off")
            ctl.MaxLength = 10
            CType(ctl, Global.System.Web.UI.IAttributeAccessor).SetAttribute("class", "NewText datefortxt")
            ' This box opens its picker through NewCal1, whereas the other three date boxes in
            ' this tab call NewCal. Both calls receive the element ID and the ddmmyyyy format.
            CType(ctl, Global.System.Web.UI.IAttributeAccessor).SetAttribute("onfocus", "javascript:NewCal1('txtExpDate','ddmmyyyy')")
            Return ctl
        End Function

        ''' <summary>
        ''' Builds the other document's number box, with a 50-character limit compared with the 40
        ''' used for the passport number.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControltxtFDocNo() As Global.System.Web.UI.HtmlControls.HtmlInputText
            Dim ctl As Global.System.Web.UI.HtmlControls.HtmlInputText = New Global.System.Web.UI.HtmlControls.HtmlInputText()
            txtFDocNo = ctl
            CType(ctl, Global.System.Web.UI.IAttributeAccessor).SetAttribute("type", "text")
            ctl.ID = "txtFDocNo"
            ctl.Name = "txtFDocNo"
            CType(ctl, Global.System.Web.UI.IAttributeAccessor).SetAttribute("style", "width: 60%;")
            ctl.MaxLength = 50
            CType(ctl, Global.System.Web.UI.IAttributeAccessor).SetAttribute("autocomplete", "off")
            CType(ctl, Global.System.Web.UI.IAttributeAccessor).SetAttribute("placeholder", "Document No")
            CType(ctl, Global.System.Web.UI.IAttributeAccessor).SetAttribute("class", "NewText")
            Return ctl
        End Function

        ''' <summary>
        ''' Builds the issued document info text area. HtmlTextArea has no MaxLength property, so
        ''' the 50-character limit is written as a raw maxlength attribute. Only the browser applies
        ''' that limit; nothing here shortens a longer posted value.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControltxtIssuedDetails() As Global.System.Web.UI.HtmlControls.HtmlTextArea
            Dim ctl As Global.System.Web.UI.HtmlControls.HtmlTextArea = New Global.System.Web.UI.HtmlControls.HtmlTextArea()
            txtIssuedDetails = ctl
            ctl.Name = "txtIssuedDetails"
            CType(ctl, Global.System.Web.UI.IAttributeAccessor).SetAttribute("class", "NewText")
            ctl.ID = "txtIssuedDetails"
            CType(ctl, Global.System.Web.UI.IAttributeAccessor).SetAttribute("style", "width: 100%;")
            CType(ctl, Global.System.Web.UI.IAttributeAccessor).SetAttribute("maxlength", "50")
            CType(ctl, Global.System.Web.UI.IAttributeAccessor).SetAttribute("placeholder", "Issued Document Info")
            Return ctl
        End Function

        ''' <summary>
        ''' Builds the other document's issue date box. Like the passport dates, it takes DD/MM/YYYY
        ''' in 10 characters and opens NewCal on focus with its own ID.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControltxtDocIssuedDate() As Global.System.Web.UI.HtmlControls.HtmlInputText
            Dim ctl As Global.System.Web.UI.HtmlControls.HtmlInputText = New Global.System.Web.UI.HtmlControls.HtmlInputText()
            txtDocIssuedDate = ctl
            CType(ctl, Global.System.Web.UI.IAttributeAccessor).SetAttribute("type", "text")
            ctl.ID = "txtDocIssuedDate"
            ctl.Name = "txtDocIssuedDate"
            CType(ctl, Global.System.Web.UI.IAttributeAccessor).SetAttribute("autocomplete", "off")
            CType(ctl, Global.System.Web.UI.IAttributeAccessor).SetAttribute("placeholder", "DD/MM/YYYY")
            CType(ctl, Global.System.Web.UI.IAttributeAccessor).SetAttribute("style", "width: 100px;")
            ctl.MaxLength = 10
            CType(ctl, Global.System.Web.UI.IAttributeAccessor).SetAttribute("class", "NewText datefortxt")
            CType(ctl, Global.System.Web.UI.IAttributeAccessor).SetAttribute("onfocus", "javascript:NewCal('txtDocIssuedDate','ddmmyyyy')")
            Return ctl
        End Function

        ''' <summary>
        ''' Builds the other document's expiry date box. It matches txtDocIssuedDate except for the
        ''' ID it uses and passes to NewCal.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControltxtDocExpDate() As Global.System.Web.UI.HtmlControls.HtmlInputText
            Dim ctl As Global.System.Web.UI.HtmlControls.HtmlInputText = New Global.System.Web.UI.HtmlControls.HtmlInputText()
            txtDocExpDate = ctl
            CType(ctl, Global.System.Web.UI.IAttributeAccessor).SetAttribute("type", "text")
            ctl.ID = "txtDocExpDate"
            ctl.Name = "txtDocExpDate"
            CType(ctl, Global.System.Web.UI.IAttributeAccessor).SetAttribute("placeholder", "DD/MM/YYYY")
            CType(ctl, Global.System.Web.UI.IAttributeAccessor).SetAttribute("autocomplete", "off")
            CType(ctl, Global.System.Web.UI.IAttributeAccessor).SetAttribute("style", "width: 100px;")
            ctl.MaxLength = 10
            CType(ctl, Global.System.Web.UI.IAttributeAccessor).SetAttribute("class", "NewText datefortxt")
            CType(ctl, Global.System.Web.UI.IAttributeAccessor).SetAttribute("onfocus", "javascript:NewCal('txtDocExpDate','ddmmyyyy')")
            Return ctl
        End Function

        ''' <summary>
        ''' Builds the remarks text area, five rows tall and full width. Its raw maxlength of 100
        ''' is, as with txtIssuedDetails, enforced only by the browser.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControltxtFRemarks() As Global.System.Web.UI.HtmlControls.HtmlTextArea
            Dim ctl As Global.System.Web.UI.HtmlControls.HtmlTextArea = New Global.System.Web.UI.HtmlControls.HtmlTextArea()
            txtFRemarks = ctl
            ctl.Name = "txtFRemarks"
            CType(ctl, Global.System.Web.UI.IAttributeAccessor).SetAttribute("class", "NewText")
            ctl.ID = "txtFRemarks"
            ctl.Rows = 5
            CType(ctl, Global.System.Web.UI.IAttributeAccessor).SetAttribute("style", "width: 100%;")
            CType(ctl, Global.System.Web.UI.IAttributeAccessor).SetAttribute("maxlength", "100")
            CType(ctl, Global.System.Web.UI.IAttributeAccessor).SetAttribute("placeholder", "Remarks")
            Return ctl
        End Function

        ''' <summary>
        ''' Builds the second tab's panel, a div with id tab_2_contents and the same tab_contents
        ''' class as the first tab. It holds the foreigner check box, nationality, passport details,
        ''' a second identity document's details and remarks. As in the first panel, children render
        ''' in the order they are appended, with resource chunks supplying the markup between them.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControltab_2_contents() As Global.System.Web.UI.HtmlControls.HtmlGenericControl
            Dim ctl As Global.System.Web.UI.HtmlControls.HtmlGenericControl = New Global.System.Web.UI.HtmlControls.HtmlGenericControl("div")
            ' Stored in the page field before children are appended, so that field refers to the
            ' very div that receives them.
            tab_2_contents = ctl
            ctl.TemplateControl = Me
            ctl.ID = "tab_2_contents"
            CType(ctl, Global.System.Web.UI.IAttributeAccessor).SetAttribute("class", "tab_contents")
            Dim ctlChkForeigner As Global.System.Web.UI.WebControls.CheckBox
            Dim ctlTxtDocIssuedDate, ctlTxtDocExpDate As Global.System.Web.UI.HtmlControls.HtmlInputText
            Dim ctlTxtFRemarks As Global.System.Web.UI.HtmlControls.HtmlTextArea
            Dim ctlTxtFNationality As Global.System.Web.UI.HtmlControls.HtmlInputText
            Dim ctlHidFNationality As Global.System.Web.UI.HtmlControls.HtmlInputHidden
            Dim ctlTxtPassportNo, ctlTxtIssuedPlace, ctlTxtIssuedDate, ctlTxtExpDate, ctlTxtFDocNo As Global.System.Web.UI.HtmlControls.HtmlInputText
            Dim ctlTxtIssuedDetails As Global.System.Web.UI.HtmlControls.HtmlTextArea
            Dim parser As Global.System.Web.UI.IParserAccessor = ctl
            ' Chunk offsets continue from the first panel: 101838 starts where tab 1's last chunk
            ' ended. Each later offset is the previous offset plus its length; for example, 101838
            ' + 826 = 102664 at the next call.
            parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(101838, 826, True))
            ctlChkForeigner = __BuildControlchkforeigner()
            parser.AddParsedSubObject(ctlChkForeigner)
            parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(102664, 495, True))
            ctlTxtFNationality = __BuildControltxtFNationality()
            parser.AddParsedSubObject(ctlTxtFNationality)
            ' The nationality text box and its hidden input share one cell, separated only by
            ' whitespace.
            parser.AddParsedSubObject(New Global.System.Web.UI.LiteralControl(vbCrLf & "                                                            "))
            ctlHidFNationality = __BuildControlhidFNationality()
            parser.AddParsedSubObject(ctlHidFNationality)
            ' The passport fields follow this chunk in a fixed order: number, issued place, issue
            ' date, expiry date. Each sits between its own pair of chunks.
            parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(103159, 1536, True))
            ctlTxtPassportNo = __BuildControltxtPassportNo()
            parser.AddParsedSubObject(ctlTxtPassportNo)
            parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(104695, 472, True))
            ctlTxtIssuedPlace = __BuildControltxtIssuedPlace()
            parser.AddParsedSubObject(ctlTxtIssuedPlace)
            parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(105167, 471, True))
            ctlTxtIssuedDate = __BuildControltxtIssuedDate()
            parser.AddParsedSubObject(ctlTxtIssuedDate)
            parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(105638, 469, True))
            ctlTxtExpDate = __BuildControltxtExpDate()
            parser.AddParsedSubObject(ctlTxtExpDate)
            ' A separate run of chunks after the passport expiry date carries the document fields
            ' in order: number, issued details, issue date and expiry date.
            parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(106107, 1205, True))
            ctlTxtFDocNo = __BuildControltxtFDocNo()
            parser.AddParsedSubObject(ctlTxtFDocNo)
            parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(107312, 474, True))
            ctlTxtIssuedDetails = __BuildControltxtIssuedDetails()
            parser.AddParsedSubObject(ctlTxtIssuedDetails)
            parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(107786, 471, True))
            ctlTxtDocIssuedDate = __BuildControltxtDocIssuedDate()
            parser.AddParsedSubObject(ctlTxtDocIssuedDate)
            parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(108257, 469, True))
            ctlTxtDocExpDate = __BuildControltxtDocExpDate()
            parser.AddParsedSubObject(ctlTxtDocExpDate)
            ' Remarks are the last control in the panel.
            parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(108726, 773, True))
            ctlTxtFRemarks = __BuildControltxtFRemarks()
            parser.AddParsedSubObject(ctlTxtFRemarks)
            ' This closing literal ends the cell, row and table whose opening tags are in this
            ' panel's earlier chunks. It must stay the final child so the table closes after the
            ' remarks box.
            parser.AddParsedSubObject(New Global.System.Web.UI.LiteralControl(vbCrLf & "                                            </td>" & vbCrLf & "                                        </tr>" & vbCrLf & "                                    </table>" & vbCrLf & "                                "))
            ' As with the first tab, the div is returned without a parent, leaving its placement
            ' to the caller.
            Return ctl
        End Function
    End Class
End Namespace
