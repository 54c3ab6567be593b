' Loads one patient record, chosen by the Pt_No request value, into the page's edit form on the
' first request only. Registration settings are read first and pick one of two layouts. When
' opc_newregtype is "U", one set of rows and labels is shown. Otherwise a different set is shown,
' and each address box is tagged with the stored column it holds. The lookup lists are then bound,
' the patient row is copied into text boxes, hidden code fields, lists and radio buttons, and
' passport details are added for foreigners. Any exception is logged and turned into a browser
' warning, leaving the form partly filled.
Imports System.Data
Imports Cylaza.Mediware.CAS.Domain
Imports Cylaza.Mediware.CAS.Core
Imports System.IO
Imports System.Web
Imports System.Web.UI
Imports System.Web.UI.WebControls

Partial Public Class OP_PatientEditing
    Inherits System.Web.UI.Page

    Protected Sub Page_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        ' One Try covers the whole load, so a failure at any step, including a missing column or
        ' an unmatched list value, ends the load at that point and goes to the single handler
        ' below.
        Try

            ' Removes any photo held in session from an earlier page, so it is not carried into
            ' this patient's edit.
            If (Session("PatientPhoto") <> Nothing) Then
                Session("PatientPhoto") = Nothing
            End If

            ' This instance is used below only to load passport details.
            Dim _PatientBLL As New PatientBLL()

            ' The session check runs before any data access; the mandatory-field list after it is
            ' reloaded on every request, postbacks included, because it sits outside the
            ' IsPostBack test.
            _genfun.CheckSession()
            dtMandatory = _registrationBLL.GetMandatoryFieldList("OP VISIT")
            ' Everything below runs only on the first request; on postback ASP.NET restores the
            ' controls from posted data and view state, so the user's edits are not overwritten by
            ' a reload from the database.
            If Not IsPostBack Then

                hidEIDsessionid.Value = System.Web.HttpContext.Current.Session.SessionID
                Dim firstpath = HttpContext.Current.Request.Url.PathAndQuery
                ' Removing the path and query from the absolute URI leaves the scheme, host and
                ' port, and the application path is appended to that. The hidden field therefore
                ' holds the application's root address as the browser reached it.
                hidEIDpath.Value = HttpContext.Current.Request.Url.AbsoluteUri.Replace(firstpath, "") + HttpContext.Current.Request.ApplicationPath
                Dim dtauthright As DataTable
                dtauthright = _registrationBLL.Getauthright()

                ' With no settings row neither layout branch runs, hidUAE is not set here, and the
                ' controls keep their markup defaults. The address block further down then reads
                ' columns in the non-"U" layout unless hidUAE already holds "U".
                If dtauthright.Rows.Count > 0 Then

                    hdnNationalIdFormat.Value = dtauthright.Rows(0).Item("OPC_NATIONALIDFORMAT").ToString
                    hdnMobileNoFormat.Value = dtauthright.Rows(0).Item("OPC_MOBILENOFORMAT").ToString
                    ' The "U" layout. The data-manname values set in this branch map the boxes to
                    ' columns in a crossed order: txtAddress1 takes Ptc_Loadd3, txtAddress3 takes
                    ' Ptc_Loadd4 and txtAddress4 takes Ptc_Loadd1. The reading code under hidUAE =
                    ' "U" uses the same mapping, so changing one side requires changing the other.
                    If dtauthright.Rows(0).Item("opc_newregtype").ToString = "U" Then

                        lblPOBox.Style.Add("display", "block")
                        txtAddress3.Attributes("Placeholder") = "P.O.Box"
                        ' hidUAE carries the layout choice to the field-filling code later in this
                        ' method.
                        hidUAE.Value = "U"
                        lblresno.InnerHtml = "Res No."
                        txtHomePhone.Attributes("Placeholder") = "Resident Number"
                        cmbCOR.Visible = True
                        trCity.Visible = True
                        trRegion.Visible = False
                        trTaluk.Visible = False
                        lblState.InnerHtml = "Country(res.)"
                        txtState.Visible = False
                        txtAddress2.Visible = False
                        txtAddress3.Attributes("Placeholder") = "Address Line 2"
                        txtAddress4.Attributes("Placeholder") = "P.O.Box"
                        lblPrState.InnerHtml = "Phone"
                        txtPrState.Visible = False
                        lblPrPhone.Visible = False
                        txtPrPhone.Style.Add("float", "left")
                        ' A jQuery call hides every element with class Common in the browser; the
                        ' other layout shows them again.
                        _genfun.RunScript(Me, "$('.Common').hide();", True)
                        chkCopy.Visible = False

                        txtAddress1.Attributes("data-manname") = "Ptc_Loadd3"
                        txtAddress3.Attributes("data-manname") = "Ptc_Loadd4"
                        txtAddress4.Attributes("data-manname") = "Ptc_Loadd1"
                        txtPrAdd1.Attributes("data-manname") = "Ptc_Pradd1"
                        txtPrAdd2.Attributes("data-manname") = "Ptc_Pradd3"
                        txtWorkPlace.Attributes("data-manname") = "Ptc_Pradd2"
                    Else

                        lblPOBox.Style.Add("display", "none")
                        lblresno.InnerHtml = "Home Phone"
                        cmbCOR.Visible = False
                        trCity.Visible = False
                        trRegion.Visible = True
                        trTaluk.Visible = True
                        lblPrState.InnerHtml = "State"
                        txtPrState.Visible = True
                        lblPrPhone.Visible = True
                        txtPrPhone.Attributes.Add("width", "39%")
                        txtPrPhone.Style.Add("float", "right")
                        _genfun.RunScript(Me, "$('.Common').show();", True)
                        lblEmirates.InnerHtml = "National ID"
                        txtAddress1.Attributes("data-manname") = "Ptc_Loadd1"
                        txtAddress2.Attributes("data-manname") = "Ptc_Loadd2"
                        txtAddress3.Attributes("data-manname") = "Ptc_Loadd3"
                        txtAddress4.Attributes("data-manname") = "Ptc_Loadd4"
                        txtWorkPlace.Attributes("data-manname") = "Ptc_Pradd1"
                        txtPrAdd1.Attributes("data-manname") = "Ptc_Pradd2"
                        txtPrAdd2.Attributes("data-manname") = "Ptc_Pradd4"
                        txtPrAdd3.Attributes("data-manname") = "Ptc_Pradd3"
                        txtPrAdd4.Attributes("data-manname") = "Ptc_Pradd5"
                    End If
                End If
                ' A request without Pt_No makes Request return Nothing, and ToString then throws,
                ' so the load stops and the catch block shows the warning.
                txtPatientID.Value = Request("Pt_No").ToString()
                _dt = _settingsBLL.Getpatienttypeforedit("")

                cmbPatientType.DataSource = _dt
                cmbPatientType.DataTextField = "PTC_DESC"
                cmbPatientType.DataValueField = "PT_CODE"
                ' DataBind copies the table's rows into list items at this point. Clearing the
                ' table afterwards therefore does not remove the items, and the variable can be
                ' reused for the next lookup.
                cmbPatientType.DataBind()

                _dt.Clear()

                _dt = _registrationBLL.GetSalutationForRegistration("")

                cmbtitle.DataSource = _dt
                cmbtitle.DataTextField = "SaAlias"
                cmbtitle.DataValueField = "SaCode"
                cmbtitle.DataBind()
                _dt.Clear()
                _dt = objopbill.GetVisaStat("")
                cmbvisastat.DataSource = _dt
                ' Indexing Columns by name returns the DataColumn, and ToString gives its column
                ' name. A lookup table without that column leaves Nothing here, and the ToString
                ' call throws.
                cmbvisastat.DataTextField = _dt.Columns("vtc_desc").ToString()
                cmbvisastat.DataValueField = _dt.Columns("vt_code").ToString()
                cmbvisastat.DataBind()
                ' The "--Select--" entry is added after binding so it sits first with value "0".
                ' The value is then cleared, and is overwritten from the patient row when one is
                ' found.
                cmbvisastat.Items.Insert(0, New ListItem("--Select--", "0"))
                cmbvisastat.Value = ""

                _dt.Clear()
                _dt = objopbill.GetCOR("")
                cmbCOR.DataSource = _dt
                cmbCOR.DataTextField = _dt.Columns("NCC_COUNTRY").ToString()
                cmbCOR.DataValueField = _dt.Columns("nc_code").ToString()
                cmbCOR.DataBind()
                cmbCOR.Items.Insert(0, New ListItem("--Select--", "0"))
                cmbCOR.Value = ""

                Dim tblsetting As DataTable
                tblsetting = _registrationBLL.GetPatientRegistrationDetails()

                If tblsetting.Rows.Count > 0 Then
                    ' DOB_AUTOCAL decides what happens for a patient without a stored birth date.
                    ' Any value other than "N", including an empty one when no settings row
                    ' exists, takes the SetDOB script path.
                    hidAutoDOB.Value = tblsetting.Rows(0).Item("DOB_AUTOCAL").ToString
                End If

                ' Only the first row of the result is read; the three empty strings are passed as
                ' they stand.
                _dtPatient = _registrationBLL.GetPatientById(Request("Pt_No").ToString(), "", "", "")
                Dim dtpassport As New DataTable
                ' Without a patient number, dtpassport stays a new empty table, so the passport
                ' block below is skipped by its row-count test.
                If Request("Pt_No") <> "" Then
                    dtpassport = _PatientBLL.LoadPassportDetails(Request("Pt_No"))
                End If

                ' When no patient row is found, every field keeps its bound or markup default and
                ' only Reset_Control still runs.
                If _dtPatient.Rows.Count > 0 Then

                    If (IsDBNull(_dtPatient.Rows(0).Item("SalutationCode"))) Then

                    Else
                        ' As a ListControl, SelectedValue must match an existing item. A stored
                        ' code with no matching item makes ASP.NET throw, which ends the load in
                        ' the catch block. The same holds for every SelectedValue assignment
                        ' below.
                        cmbtitle.SelectedValue = _dtPatient.Rows(0).Item("SalutationCode")
                    End If

                    ' IIf evaluates both branches before choosing. Both are plain column reads
                    ' here, so that is harmless. A null FIRSTNAME falls back to the full
                    ' PTC_PTNAME value.
                    txtFirstName.Value = IIf(IsDBNull(_dtPatient.Rows(0).Item("FIRSTNAME")) = True, _dtPatient.Rows(0).Item("PTC_PTNAME"), _dtPatient.Rows(0).Item("FIRSTNAME"))
                    txtMidname.Value = IIf(IsDBNull(_dtPatient.Rows(0).Item("PtMiddleName")) = True, "", _dtPatient.Rows(0).Item("PtMiddleName"))
                    txtSurname.Value = IIf(IsDBNull(_dtPatient.Rows(0).Item("PtLastName")) = True, "", _dtPatient.Rows(0).Item("PtLastName"))
                    If IsDBNull(_dtPatient.Rows(0).Item("PTD_DOB")) = True Then
                        If hidAutoDOB.Value <> "N" Then
                            RunScript("SetDOB();", True)
                        Else
                            ' Used only when the date is null and auto-calculation is "N".
                            txtDOB.Value = "00/00/0000"
                        End If
                    Else
                        ' The birth date is formatted day-first and passed into the age script.
                        ' For example, 5 March 1990 becomes "05/03/1990", and the browser runs
                        ' SetAge('05/03/1990');.
                        txtDOB.Value = _genfun.GetDateString(_dtPatient.Rows(0).Item("PTD_DOB"), "dd/MM/yyyy")
                        RunScript("SetAge('" + txtDOB.Value.Trim + "');", True)
                    End If
                    cmbGender.SelectedValue = IIf(IsDBNull(_dtPatient.Rows(0).Item("PTC_SEX")) = True, "", _dtPatient.Rows(0).Item("PTC_SEX"))
                    txtAgeYears.Value = IIf(IsDBNull(_dtPatient.Rows(0).Item("PTN_YEARAGE")) = True, "", _dtPatient.Rows(0).Item("PTN_YEARAGE"))
                    txtAgeMonths.Value = IIf(IsDBNull(_dtPatient.Rows(0).Item("PTN_MONTHAGE")) = True, "", _dtPatient.Rows(0).Item("PTN_MONTHAGE"))
                    txtAgeDays.Value = IIf(IsDBNull(_dtPatient.Rows(0).Item("PTN_DAYAGE")) = True, "", _dtPatient.Rows(0).Item("PTN_DAYAGE"))

                    ' The "U" layout reads the crossed column mapping set above. In that layout
                    ' txtEmirates holds PTC_LOADD2, hidEmirates holds Ptc_Dtcode, and the city
                    ' pair comes from the REGION columns.
                    If hidUAE.Value = "U" Then
                        txtAddress1.Value = IIf(IsDBNull(_dtPatient.Rows(0).Item("PTC_LOADD3")) = True, "", _dtPatient.Rows(0).Item("PTC_LOADD3"))
                        txtAddress3.Value = IIf(IsDBNull(_dtPatient.Rows(0).Item("PTC_LOADD4")) = True, "", _dtPatient.Rows(0).Item("PTC_LOADD4"))
                        txtAddress4.Value = IIf(IsDBNull(_dtPatient.Rows(0).Item("PTC_LOADD1")) = True, "", _dtPatient.Rows(0).Item("PTC_LOADD1"))
                        txtEmirates.Value = IIf(IsDBNull(_dtPatient.Rows(0).Item("PTC_LOADD2")) = True, "", _dtPatient.Rows(0).Item("PTC_LOADD2"))
                        hidEmirates.Value = IIf(IsDBNull(_dtPatient.Rows(0).Item("Ptc_Dtcode")) = True, "", _dtPatient.Rows(0).Item("Ptc_Dtcode"))
                        txtCity.Value = IIf(IsDBNull(_dtPatient.Rows(0).Item("REGION")) = True, "", _dtPatient.Rows(0).Item("REGION"))
                        hidCity.Value = IIf(IsDBNull(_dtPatient.Rows(0).Item("REGIONCODE")) = True, "", _dtPatient.Rows(0).Item("REGIONCODE"))
                        txtPrAdd1.Value = IIf(IsDBNull(_dtPatient.Rows(0).Item("PTC_PRADD1")) = True, "", _dtPatient.Rows(0).Item("PTC_PRADD1"))
                        txtPrAdd2.Value = IIf(IsDBNull(_dtPatient.Rows(0).Item("PTC_PRADD3")) = True, "", _dtPatient.Rows(0).Item("PTC_PRADD3"))
                        txtWorkPlace.Value = IIf(IsDBNull(_dtPatient.Rows(0).Item("PTC_PRADD2")) = True, "", _dtPatient.Rows(0).Item("PTC_PRADD2"))
                    Else

                        txtAddress1.Value = IIf(IsDBNull(_dtPatient.Rows(0).Item("PTC_LOADD1")) = True, "", _dtPatient.Rows(0).Item("PTC_LOADD1"))
                        txtAddress2.Value = IIf(IsDBNull(_dtPatient.Rows(0).Item("PTC_LOADD2")) = True, "", _dtPatient.Rows(0).Item("PTC_LOADD2"))
                        txtAddress3.Value = IIf(IsDBNull(_dtPatient.Rows(0).Item("PTC_LOADD3")) = True, "", _dtPatient.Rows(0).Item("PTC_LOADD3"))
                        txtAddress4.Value = IIf(IsDBNull(_dtPatient.Rows(0).Item("PTC_LOADD4")) = True, "", _dtPatient.Rows(0).Item("PTC_LOADD4"))
                        txtRegion.Value = IIf(IsDBNull(_dtPatient.Rows(0).Item("REGION")) = True, "", _dtPatient.Rows(0).Item("REGION"))
                        hidRegion.Value = IIf(IsDBNull(_dtPatient.Rows(0).Item("REGIONCODE")) = True, "", _dtPatient.Rows(0).Item("REGIONCODE"))
                        txtTaluk.Value = IIf(IsDBNull(_dtPatient.Rows(0).Item("TKC_DESC")) = True, "", _dtPatient.Rows(0).Item("TKC_DESC"))
                        hidTaluk.Value = IIf(IsDBNull(_dtPatient.Rows(0).Item("TK_CODE")) = True, "", _dtPatient.Rows(0).Item("TK_CODE"))
                        txtDistrict.Value = IIf(IsDBNull(_dtPatient.Rows(0).Item("DT_DESC")) = True, "", _dtPatient.Rows(0).Item("DT_DESC"))
                        hidDistrict.Value = IIf(IsDBNull(_dtPatient.Rows(0).Item("PTC_DTCODE")) = True, "", _dtPatient.Rows(0).Item("PTC_DTCODE"))
                        txtWorkPlace.Value = IIf(IsDBNull(_dtPatient.Rows(0).Item("PTC_PRADD1")) = True, "", _dtPatient.Rows(0).Item("PTC_PRADD1"))
                        txtPrAdd1.Value = IIf(IsDBNull(_dtPatient.Rows(0).Item("PTC_PRADD2")) = True, "", _dtPatient.Rows(0).Item("PTC_PRADD2"))
                        txtPrAdd2.Value = IIf(IsDBNull(_dtPatient.Rows(0).Item("PTC_PRADD4")) = True, "", _dtPatient.Rows(0).Item("PTC_PRADD4"))
                        txtPrAdd3.Value = IIf(IsDBNull(_dtPatient.Rows(0).Item("PTC_PRADD3")) = True, "", _dtPatient.Rows(0).Item("PTC_PRADD3"))
                        txtPrAdd4.Value = IIf(IsDBNull(_dtPatient.Rows(0).Item("PTC_PRADD5")) = True, "", _dtPatient.Rows(0).Item("PTC_PRADD5"))
                        txtState.Value = IIf(IsDBNull(_dtPatient.Rows(0).Item("ST_DESC")) = True, "", _dtPatient.Rows(0).Item("ST_DESC"))
                        hidState.Value = IIf(IsDBNull(_dtPatient.Rows(0).Item("st_code")) = True, "", _dtPatient.Rows(0).Item("st_code"))

                        txtPrRegion.Value = IIf(IsDBNull(_dtPatient.Rows(0).Item("PRRGC_DESC")) = True, "", _dtPatient.Rows(0).Item("PRRGC_DESC"))
                        hidPrRegion.Value = IIf(IsDBNull(_dtPatient.Rows(0).Item("PTC_PRRGCODE")) = True, "", _dtPatient.Rows(0).Item("PTC_PRRGCODE"))
                        txtPrTaluk.Value = IIf(IsDBNull(_dtPatient.Rows(0).Item("PRTKC_DESC")) = True, "", _dtPatient.Rows(0).Item("PRTKC_DESC"))
                        hidPrTaluk.Value = IIf(IsDBNull(_dtPatient.Rows(0).Item("PTC_PRTKCODE")) = True, "", _dtPatient.Rows(0).Item("PTC_PRTKCODE"))
                        txtPrDistrict.Value = IIf(IsDBNull(_dtPatient.Rows(0).Item("PRDT_DESC")) = True, "", _dtPatient.Rows(0).Item("PRDT_DESC"))
                        hidPrDistrict.Value = IIf(IsDBNull(_dtPatient.Rows(0).Item("PTC_PRDTCODE")) = True, "", _dtPatient.Rows(0).Item("PTC_PRDTCODE"))
                        txtPrState.Value = IIf(IsDBNull(_dtPatient.Rows(0).Item("PRST_DESC")) = True, "", _dtPatient.Rows(0).Item("PRST_DESC"))
                        hidPrState.Value = IIf(IsDBNull(_dtPatient.Rows(0).Item("PTC_PRSTCODE")) = True, "", _dtPatient.Rows(0).Item("PTC_PRSTCODE"))
                        txtPrPincode.Value = IIf(IsDBNull(_dtPatient.Rows(0).Item("PRPIN")) = True, "", _dtPatient.Rows(0).Item("PRPIN"))
                    End If

                    ' The fields from here on are filled the same way in both layouts.
                    txtPin.Value = IIf(IsDBNull(_dtPatient.Rows(0).Item("PTC_LOPIN")) = True, "", _dtPatient.Rows(0).Item("PTC_LOPIN"))
                    txtMobile.Value = IIf(IsDBNull(_dtPatient.Rows(0).Item("PTC_MOBILE")) = True, "", _dtPatient.Rows(0).Item("PTC_MOBILE"))
                    txtHomePhone.Value = IIf(IsDBNull(_dtPatient.Rows(0).Item("PTC_LOPHONE")) = True, "", _dtPatient.Rows(0).Item("PTC_LOPHONE"))
                    txtFax.Value = IIf(IsDBNull(_dtPatient.Rows(0).Item("FAX")) = True, "", _dtPatient.Rows(0).Item("FAX"))
                    If IsDBNull(_dtPatient.Rows(0).Item("PT_CODE")) = False Then
                        cmbPatientType.SelectedValue = _dtPatient.Rows(0).Item("PT_CODE")
                    Else
                        ' A null patient type selects the item whose value is "0"; the integer is
                        ' converted to that string.
                        cmbPatientType.SelectedValue = 0
                    End If
                    txtEmiratesID.Value = IIf(IsDBNull(_dtPatient.Rows(0).Item("PTC_CIVILCARDNO")) = True, "", _dtPatient.Rows(0).Item("PTC_CIVILCARDNO"))
                    txtNationality.Value = IIf(IsDBNull(_dtPatient.Rows(0).Item("PTC_NATIONALITY")) = True, "", _dtPatient.Rows(0).Item("PTC_NATIONALITY"))
                    hidNationality.Value = IIf(IsDBNull(_dtPatient.Rows(0).Item("NATIONALCODE")) = True, "", _dtPatient.Rows(0).Item("NATIONALCODE"))
                    ' DBNull.ToString gives an empty string, so both a null and an empty email
                    ' take the else branch. That branch ticks the not-applicable box and disables
                    ' the email input in the browser.
                    If _dtPatient.Rows(0).Item("PTC_EMAIL").ToString <> "" Then
                        txtEmail.Value = IIf(IsDBNull(_dtPatient.Rows(0).Item("PTC_EMAIL").ToString) = True, "", _dtPatient.Rows(0).Item("PTC_EMAIL").ToString)
                    Else
                        chkNAEmail.Checked = True
                        _genfun.RunScript(Me, "$('#txtEmail').attr('disabled', 'disabled');", True)
                    End If

                    txtLangSpoken.Value = IIf(IsDBNull(_dtPatient.Rows(0).Item("PTC_LANGUAGE")) = True, "", _dtPatient.Rows(0).Item("PTC_LANGUAGE"))
                    txtSourceInfo.Value = IIf(IsDBNull(_dtPatient.Rows(0).Item("SOURCEOFINFORMATION")) = True, "", _dtPatient.Rows(0).Item("SOURCEOFINFORMATION"))
                    hidSourceInfo.Value = IIf(IsDBNull(_dtPatient.Rows(0).Item("SOURCEINFOCODE")) = True, "", _dtPatient.Rows(0).Item("SOURCEINFOCODE"))
                    txtReligion.Value = IIf(IsDBNull(_dtPatient.Rows(0).Item("RELIGION")) = True, "", _dtPatient.Rows(0).Item("RELIGION"))
                    hidReligion.Value = IIf(IsDBNull(_dtPatient.Rows(0).Item("RELIGIONCODE")) = True, "", _dtPatient.Rows(0).Item("RELIGIONCODE"))
                    hidOccupation.Value = IIf(IsDBNull(_dtPatient.Rows(0).Item("OccupationCode")) = True, "", _dtPatient.Rows(0).Item("OccupationCode"))
                    txtOccupation.Value = IIf(IsDBNull(_dtPatient.Rows(0).Item("OCCUPATION")) = True, "", _dtPatient.Rows(0).Item("OCCUPATION"))
                    txtDesignation.Value = IIf(IsDBNull(_dtPatient.Rows(0).Item("PtDesignation")) = True, "", _dtPatient.Rows(0).Item("PtDesignation"))
                    ' Only the exact value "Y" ticks the retired box; null, empty or any other
                    ' value leaves it unticked.
                    If IIf(IsDBNull(_dtPatient.Rows(0).Item("PTC_RETIRED")) = True, "", _dtPatient.Rows(0).Item("PTC_RETIRED")) = "Y" Then
                        chkRetired.Checked = True
                    Else
                        chkRetired.Checked = False
                    End If
                    txtOffNo.Value = IIf(IsDBNull(_dtPatient.Rows(0).Item("PTC_OFFPHONE")) = True, "", _dtPatient.Rows(0).Item("PTC_OFFPHONE"))
                    txtEmpID.Value = IIf(IsDBNull(_dtPatient.Rows(0).Item("EmployeeID")) = True, "", _dtPatient.Rows(0).Item("EmployeeID"))
                    txtEmpRelation.Value = IIf(IsDBNull(_dtPatient.Rows(0).Item("Emprelation")) = True, "", _dtPatient.Rows(0).Item("Emprelation"))
                    hidEmpRelation.Value = IIf(IsDBNull(_dtPatient.Rows(0).Item("SRM_ED_VC_RELATION")) = True, "", _dtPatient.Rows(0).Item("SRM_ED_VC_RELATION"))
                    txtGuardian.Value = IIf(IsDBNull(_dtPatient.Rows(0).Item("PTC_GUARDIAN")) = True, "", _dtPatient.Rows(0).Item("PTC_GUARDIAN"))
                    txtGuardRelation.Value = IIf(IsDBNull(_dtPatient.Rows(0).Item("Guardrelation")) = True, "", _dtPatient.Rows(0).Item("Guardrelation"))
                    hidGuardRelation.Value = IIf(IsDBNull(_dtPatient.Rows(0).Item("PTC_GUARD_RECODE")) = True, "", _dtPatient.Rows(0).Item("PTC_GUARD_RECODE"))
                    txtRelativeName.Value = IIf(IsDBNull(_dtPatient.Rows(0).Item("NextOfKin")) = True, "", _dtPatient.Rows(0).Item("NextOfKin"))
                    txtRelation.Value = IIf(IsDBNull(_dtPatient.Rows(0).Item("KINRELATION")) = True, "", _dtPatient.Rows(0).Item("KINRELATION"))
                    hidRelation.Value = IIf(IsDBNull(_dtPatient.Rows(0).Item("RELATIONCODE")) = True, "", _dtPatient.Rows(0).Item("RELATIONCODE"))
                    txtRelativePhone.Value = IIf(IsDBNull(_dtPatient.Rows(0).Item("PTC_KINCONTACTNO")) = True, "", _dtPatient.Rows(0).Item("PTC_KINCONTACTNO"))
                    txtOrganisation.Value = IIf(IsDBNull(_dtPatient.Rows(0).Item("ORGANISATION")) = True, "", _dtPatient.Rows(0).Item("ORGANISATION"))
                    hidOrganisation.Value = IIf(IsDBNull(_dtPatient.Rows(0).Item("ORGANISATIONCODE")) = True, "", _dtPatient.Rows(0).Item("ORGANISATIONCODE"))
                    txtMaritalStatus.Value = IIf(IsDBNull(_dtPatient.Rows(0).Item("MARRITALSTATUS")) = True, "", _dtPatient.Rows(0).Item("MARRITALSTATUS"))
                    hidMaritalStatus.Value = IIf(IsDBNull(_dtPatient.Rows(0).Item("MaritalCode")) = True, "", _dtPatient.Rows(0).Item("MaritalCode"))
                    txtSpouse.Value = IIf(IsDBNull(_dtPatient.Rows(0).Item("PTC_SPOUSE")) = True, "", _dtPatient.Rows(0).Item("PTC_SPOUSE"))
                    txtBloodGroup.Value = IIf(IsDBNull(_dtPatient.Rows(0).Item("BLGROUP")) = True, "", _dtPatient.Rows(0).Item("BLGROUP").ToString.Trim())
                    hidBloodGroup.Value = IIf(IsDBNull(_dtPatient.Rows(0).Item("BLOODGROUPCODE")) = True, "", _dtPatient.Rows(0).Item("BLOODGROUPCODE"))
                    txtPrPhone.Value = IIf(IsDBNull(_dtPatient.Rows(0).Item("PRPHONE")) = True, "", _dtPatient.Rows(0).Item("PRPHONE"))
                    txtService.Value = IIf(IsDBNull(_dtPatient.Rows(0).Item("PTC_SERVNO")) = True, "", _dtPatient.Rows(0).Item("PTC_SERVNO"))
                    ' ToString turns DBNull into an empty string, so these reads need no IsDBNull
                    ' test.
                    hidScheme.Value = _dtPatient.Rows(0).Item("SC_CODE").ToString()
                    txtScheme.Value = _dtPatient.Rows(0).Item("SCC_DESC").ToString()
                    ' These replace the empty values set right after binding. A null country or
                    ' visa code leaves the selection cleared.
                    cmbCOR.Value = _dtPatient.Rows(0).Item("PTC_CNCODE").ToString()
                    cmbvisastat.Value = _dtPatient.Rows(0).Item("VT_CODE").ToString()

                    ' PTC_PTTYPE "VI" selects VIP and "VV" selects VVIP; null or any other value
                    ' selects none. Each branch sets all three buttons, so exactly one ends up
                    ' checked.
                    If IIf(IsDBNull(_dtPatient.Rows(0).Item("PTC_PTTYPE")) = True, "", _dtPatient.Rows(0).Item("PTC_PTTYPE")) = "VI" Then
                        radVIP.Checked = True
                        radVVIP.Checked = False
                        radnone.Checked = False
                    ElseIf IIf(IsDBNull(_dtPatient.Rows(0).Item("PTC_PTTYPE")) = True, "", _dtPatient.Rows(0).Item("PTC_PTTYPE")) = "VV" Then
                        radVVIP.Checked = True
                        radVIP.Checked = False
                        radnone.Checked = False
                    Else
                        radnone.Checked = True
                        radVVIP.Checked = False
                        radVIP.Checked = False
                    End If

                    If (IsDBNull(_dtPatient.Rows(0).Item("SalutationCode"))) Then

                    Else
                        cmbtitle.SelectedValue = _dtPatient.Rows(0).Item("SalutationCode")
                    End If
                    If (IsDBNull(_dtPatient.Rows(0).Item("PTC_SEX"))) Then

                    Else
                        cmbGender.SelectedValue = _dtPatient.Rows(0).Item("PTC_SEX")
                    End If
                    ' When the relative's gender is null, the first list item is selected.
                    If Not IsDBNull(_dtPatient.Rows(0).Item("PTC_RELSEX")) Then
                        cmbRelativeGender.SelectedValue = _dtPatient.Rows(0).Item("PTC_RELSEX")
                    Else
                        cmbRelativeGender.SelectedIndex = 0
                    End If
                    txtfathername.Value = _dtPatient.Rows(0).Item("PTC_FATHERNAME").ToString()
                    txtmothername.Value = _dtPatient.Rows(0).Item("PTC_MOTHERNAME").ToString()
                    txtRelativeAge.Value = _dtPatient.Rows(0).Item("PTN_RELAGE").ToString()
                    txtPtAnnIncome.Value = _dtPatient.Rows(0).Item("PTN_ANNINCOME").ToString()
                    hidSpOccupation.Value = _dtPatient.Rows(0).Item("Ptc_Spouseoccode").ToString()
                    txtSpOccupation.Value = _dtPatient.Rows(0).Item("SpouseOccupation").ToString()
                    hidSpBloodGroup.Value = _dtPatient.Rows(0).Item("Ptc_Spousebgcode").ToString()
                    txtSpBloodGroup.Value = _dtPatient.Rows(0).Item("SpouseBlood").ToString()
                    ' Null Rh status values become empty strings, so these lists need an item
                    ' whose value is empty, or the assignment throws.
                    ddlPtRhStatus.SelectedValue = _dtPatient.Rows(0).Item("Ptc_Rhstatus").ToString()
                    ddlSpRhStatus.SelectedValue = _dtPatient.Rows(0).Item("Ptc_Spouserhstatus").ToString()
                    txtPtAge.Value = _dtPatient.Rows(0).Item("Ptn_Marriageage").ToString()
                    txtSpAge.Value = _dtPatient.Rows(0).Item("Ptn_Spousemarriageage").ToString()
                    txtPtEducation.Value = _dtPatient.Rows(0).Item("Ptc_Qualification").ToString()
                    txtSpEducation.Value = _dtPatient.Rows(0).Item("Ptc_Spousequalifiation").ToString()
                    txtOffEmpId.Value = _dtPatient.Rows(0).Item("Ptc_Offempid").ToString()
                    Dim hosSettingsDto As New HospitalSettingsDto
                    ' The hospital settings are fetched here only to build the photo path below.
                    hosSettingsDto = _settingsBLL.GetHospitalSettings()

                    ' Only "Y" marks the patient as a foreigner. The same test also gates the
                    ' passport block.
                    If _dtPatient.Rows(0).Item("FOREIGNER").ToString() = "Y" Then
                        chkforeigner.Checked = True
                    Else
                        chkforeigner.Checked = False
                    End If
                    If Not IsDBNull(_dtPatient.Rows(0).Item("PatientPhoto")) Then
                        ' The image source is WebImagePath followed by the PatientPhoto folder and
                        ' the stored file name. For example, a base of Images and a file P1.jpg
                        ' give Images\PatientPhoto\P1.jpg.
                        imgPhoto.Src = hosSettingsDto.WebImagePath & "\PatientPhoto\" & _dtPatient.Rows(0).Item("PatientPhoto")
                        ' The file name is kept in view state so it is still available on later
                        ' postbacks of this page.
                        ViewState("SaveFileName") = _dtPatient.Rows(0).Item("PatientPhoto")
                    End If

                    ' Passport fields are filled only when a passport row exists and the patient
                    ' is marked as a foreigner. Both tests are evaluated because And does not
                    ' short-circuit; each is a plain read, so nothing fails there.
                    If dtpassport.Rows.Count > 0 And _dtPatient.Rows(0).Item("FOREIGNER").ToString() = "Y" Then

                        txtFNationality.Value = IIf(IsDBNull(dtpassport.Rows(0).Item("NATIONALITY")) = True, "", dtpassport.Rows(0).Item("NATIONALITY"))
                        txtPassportNo.Value = IIf(IsDBNull(dtpassport.Rows(0).Item("PASSNO")) = True, "", dtpassport.Rows(0).Item("PASSNO"))
                        txtIssuedPlace.Value = IIf(IsDBNull(dtpassport.Rows(0).Item("ISSUEPLACE")) = True, "", dtpassport.Rows(0).Item("ISSUEPLACE"))
                        ' A null passport or document date leaves its box at the markup default.
                        ' Dates that are present are shown day-first, in the same format as the
                        ' birth date.
                        If (IsDBNull(dtpassport.Rows(0).Item("ISSUEDDATE"))) Then

                        Else
                            txtIssuedDate.Value = _genfun.GetDateString(dtpassport.Rows(0).Item("ISSUEDDATE"), "dd/MM/yyyy")
                        End If
                        If (IsDBNull(dtpassport.Rows(0).Item("PASSPORTEXPIRY"))) Then

                        Else
                            txtExpDate.Value = _genfun.GetDateString(dtpassport.Rows(0).Item("PASSPORTEXPIRY"), "dd/MM/yyyy")
                        End If

                        txtFDocNo.Value = IIf(IsDBNull(dtpassport.Rows(0).Item("DOCNO")) = True, "", dtpassport.Rows(0).Item("DOCNO"))
                        txtIssuedDetails.Value = IIf(IsDBNull(dtpassport.Rows(0).Item("DOCISSUE")) = True, "", dtpassport.Rows(0).Item("DOCISSUE"))
                        If (IsDBNull(dtpassport.Rows(0).Item("DOCDATE"))) Then

                        Else
                            txtDocIssuedDate.Value = _genfun.GetDateString(dtpassport.Rows(0).Item("DOCDATE"), "dd/MM/yyyy")

                        End If

                        If (IsDBNull(dtpassport.Rows(0).Item("DOCEXPIRY"))) Then
                        Else
                            txtDocExpDate.Value = _genfun.GetDateString(dtpassport.Rows(0).Item("DOCEXPIRY"), "dd/MM/yyyy")

                        End If
                        txtFRemarks.Value = IIf(IsDBNull(dtpassport.Rows(0).Item("REMARKS")) = True, "", dtpassport.Rows(0).Item("REMARKS"))
                    End If

                End If
                ' Reset_Control is called on UpdatePanel2 last, after every field above has been
                ' filled, and only on the first request.
                Reset_Control(UpdatePanel2)
            End If

        Catch ex As Exception
            ' The error is logged with the method name and raw URL and is not rethrown. The page
            ' renders with whatever fields were filled before the failure, and the user is warned.
            _genfun.AddToLogFile("Method : " & System.Reflection.MethodBase.GetCurrentMethod().Name & " , Exception: " & ex.Message & " Exception Path : " & HttpContext.Current.Request.RawUrl, ex, "", "")
            _genfun.RunScript(Me, "ShowError('Warning', 'Cannot load patient details');", True)
        End Try
    End Sub

End Class
