Imports System.Web.UI
Imports System.Web.UI.WebControls
Imports System.Reflection
Imports Cylaza.Mediware.CAS.Core
Imports Cylaza.Mediware.CAS.Domain

Imports System.Data
Imports System.IO
Imports System
Imports System.Drawing
Imports System.Text.RegularExpressions
Imports System.Web
Imports System.Web.Mail
Imports System.web.HttpServerUtility

Partial Public Class OP_PatientEditing
    Inherits System.Web.UI.Page

    ''' <summary>
    ''' Handles the Save click for an existing patient, and the steps run in a fixed order. It
    ''' checks the panel, then reads and validates the form into patientDto. Next it loads the
    ''' stored patient row and passport row and compares each stored column with the control that
    ''' feeds it. It may upload a photo, and then it passes the DTO, both change lists and the log
    ''' entry to Editpatient in one call.
    ''' </summary>
    Protected Sub btnSave_ServerClick(sender As Object, e As EventArgs) Handles btnSave.ServerClick
        ' All work sits in one Try. An exception at any step, from a Convert.ToInt32 parse to a
        ' lookup that returns no row, skips every later step, including Editpatient, and lands in
        ' the Catch at the end.
        Try
            ' Check_Control returns text, not a Boolean. Anything other than exactly "True" stops
            ' the save before any value is read or any lookup runs.
            Dim vcheck As String = "True"

            If Check_Control(UpdatePanel2, vcheck) <> "True" Then
                ' On this path the method shows no message of its own and moves focus nowhere, so
                ' anything the user sees comes from Check_Control.
                Exit Sub
            End If
            ' patientDto is filled field by field from the controls, and it is the only patient
            ' object passed to Editpatient. Several audit checks further down read values back
            ' from it (ptc_cncode, vt_code, ptType, Ptc_Retired). Those properties must therefore
            ' be set before the comparisons run.
            Dim patientDto As New PatientDto()
            ' patienteditlog collects two lists. pateditdetlist holds patient column changes and
            ' CformList holds passport and document changes. Both stay empty when no stored rows
            ' are found.
            Dim patienteditlog As New patienteditlog()
            ' A local PatientBLL handles the passport lookup and the photo update. The patient
            ' lookup and the final save go through the page-level _registrationBLL instead.
            Dim _PatientBLL As New PatientBLL()
            ' dtedit is the parse target for three dates in a row. Each result is copied into the
            ' DTO right after its own parse, before the next parse overwrites it.
            Dim dtedit As New DateTime()
            Dim dtExpiry As New DateTime()
            ' This empty table is replaced by the result of LoadPassportDetails before it is ever
            ' read. The later Nothing check therefore tests what that call returned.
            Dim dt As New DataTable
            ' The patient ID, used as posted without trimming, keys everything that follows: the
            ' stored row lookup, the passport lookup, the log document number, the photo update
            ' and the save itself.
            patientDto.PtNo = txtPatientID.Value
            ' The title is stored from SelectedValue, and the salutation audit check further down
            ' compares this same SelectedValue with the stored code.
            patientDto.SalutationCode = cmbtitle.SelectedValue
            ' The three name parts go into the DTO untrimmed, while the audit checks compare and
            ' log trimmed text. Typing " Ann " stores " Ann " but logs "Ann" as the new value.
            patientDto.PtFirstName = txtFirstName.Value
            patientDto.PtMiddleName = txtMidname.Value
            patientDto.PtLastName = txtSurname.Value

            ' The required-field checks run before any database call, so an early exit writes
            ' nothing. Only an empty string is rejected. A name made of spaces passes.
            If txtFirstName.Value = "" Then
                ' The script text calls the page's ShowError function with a title and a message,
                ' and it runs in the browser after this postback returns.
                _genfun.RunScript(Me, "ShowError('Info', 'Enter first name');", True)
                ' Focus moves to the empty box on the next render, so the user lands on the field
                ' that stopped the save.
                txtFirstName.Focus()
                Exit Sub
            End If

            ' Index 0 is the placeholder entry, so a real gender must be chosen.
            If cmbGender.SelectedIndex = 0 Then
                _genfun.RunScript(Me, "ShowError('Info', 'Select Gender');", True)
                cmbGender.Focus()
                Exit Sub
            Else
                ' The code stored is the list item's value, not its text. The gender audit check
                ' compares this same SelectedValue with PTC_SEX.
                patientDto.PtGender = cmbGender.SelectedValue
            End If

            ' Two separate checks guard the date of birth: this one for an empty box and the parse
            ' below for malformed text. Both show the same message, so the user cannot tell which
            ' one failed.
            If txtDOB.Value = "" Then
                _genfun.RunScript(Me, "ShowError('Info', 'Enter date of Birth/Age');", True)
                txtDOB.Focus()
                Exit Sub
            End If

            ' dob receives a value only when ConvertToDate succeeds. Its initial value never
            ' reaches the DTO, because a failed parse exits first.
            Dim dob As New DateTime()
            ' A date of birth that does not parse stops the save like an empty one.
            If _genfun.ConvertToDate(txtDOB.Value, dob, "dd/MM/yyyy") = False Then
                _genfun.RunScript(Me, "ShowError('Info', 'Enter date of Birth/Age');", True)
                txtDOB.Focus()
                Exit Sub
            End If
            ' Only the parsed date goes into the DTO, but the DOB audit check further down
            ' compares the raw text. The stored value and the logged value can therefore differ in
            ' form.
            patientDto.PtDOB = dob

            ' Convert.ToInt32 throws on an empty or non-numeric box. So all three age boxes must
            ' hold whole numbers, or the save stops in the Catch block with a warning.
            patientDto.YearAge = Convert.ToInt32(txtAgeYears.Value)
            ' The three age parts are stored as typed. No step here checks them against dob, so a
            ' DOB and an age that disagree are both saved as given.
            patientDto.MonthAge = Convert.ToInt32(txtAgeMonths.Value)
            patientDto.DayAge = Convert.ToInt32(txtAgeDays.Value)

            ' "U" switches to a different field mapping. txtAddress1 goes to PtAddress3,
            ' txtAddress4 (P.O. box) goes to PtAddress1, and txtWorkPlace goes to PrAdd2 instead
            ' of PrAdd1. The audit comparisons in the matching "U" branch further down use the
            ' same mapping. If one side changes, the other must change with it, or changes get
            ' logged against the wrong columns.
            If (hidUAE.Value = "U") Then
                ' In this layout txtAddress2 is not read at all, and txtEmirates fills PtAddress2
                ' in its place.
                patientDto.PtAddress3 = txtAddress1.Value
                patientDto.PtAddress4 = txtAddress3.Value
                patientDto.PtAddress1 = txtAddress4.Value   'P.Box no
                ' The emirate name goes into PtAddress2 as text, and its code from hidEmirates
                ' goes into Ptc_Dtcode two lines down. Each of the two is audited separately.
                patientDto.PtAddress2 = txtEmirates.Value
                ' The city code fills PtRegionCode, so in this layout the region column holds a
                ' city code. The audit check compares REGIONCODE with hidCity to match.
                patientDto.PtRegionCode = hidCity.Value
                patientDto.Ptc_Dtcode = hidEmirates.Value
                ' Only two permanent address lines are read here. This layout leaves out
                ' txtPrAdd3, txtPrAdd4, the permanent region, taluk, district and state codes and
                ' the permanent pin, and it also leaves out Tk_Code and st_code.
                patientDto.PrAdd1 = txtPrAdd1.Value
                patientDto.PrAdd3 = txtPrAdd2.Value
                patientDto.PrAdd2 = txtWorkPlace.Value
                ' Index 0 is the placeholder, which is stored as Nothing rather than as the
                ' placeholder's value.
                If cmbCOR.SelectedIndex = 0 Then
                    patientDto.ptc_cncode = Nothing
                Else
                    ' cmbCOR is read through Value here, while the other lists in this method are
                    ' read through SelectedValue.
                    patientDto.ptc_cncode = cmbCOR.Value
                End If
            Else
                ' This layout reads all four address boxes in order, from txtAddress1 into
                ' PtAddress1 through txtAddress4 into PtAddress4. txtEmirates, hidCity and
                ' hidEmirates are not read here.
                patientDto.PtAddress1 = txtAddress1.Value
                patientDto.PtAddress2 = txtAddress2.Value
                patientDto.PtAddress3 = txtAddress3.Value
                patientDto.PtAddress4 = txtAddress4.Value
                ' The four hierarchy codes for the local address come from hidden fields and are
                ' stored as posted. Nothing here checks that the region, taluk, district and state
                ' belong together.
                patientDto.PtRegionCode = hidRegion.Value
                patientDto.Tk_Code = hidTaluk.Value
                patientDto.Ptc_Dtcode = hidDistrict.Value
                patientDto.st_code = hidState.Value
                ' Here the work place fills PrAdd1 and txtPrAdd1 fills PrAdd2. The "U" layout does
                ' the reverse, with txtPrAdd1 in PrAdd1 and the work place in PrAdd2. The
                ' Ptc_Pradd1 and Ptc_Pradd2 audit checks in each branch follow that branch's own
                ' mapping.
                patientDto.PrAdd1 = txtWorkPlace.Value
                patientDto.PrAdd2 = txtPrAdd1.Value  '********************   working place and permanent add
                ' In this layout PrAdd3 is fed by txtPrAdd3, while in the "U" layout it is fed by
                ' txtPrAdd2. Here txtPrAdd2 goes to Ptc_PrAdd4 instead.
                patientDto.Ptc_PrAdd4 = txtPrAdd2.Value
                patientDto.PrAdd3 = txtPrAdd3.Value  '********************   working place and permanent add
                patientDto.Ptc_PrAdd5 = txtPrAdd4.Value
                ' The permanent address has its own four hierarchy codes and its own pin, and they
                ' are read only in this layout.
                patientDto.Ptc_Prrgcode = hidPrRegion.Value
                patientDto.Ptc_Prtkcode = hidPrTaluk.Value
                patientDto.Ptc_Prdtcode = hidPrDistrict.Value
                patientDto.Ptc_Prstcode = hidPrState.Value
                patientDto.Ptc_Prpin = txtPrPincode.Value
            End If
            ' Pin and mobile are read after the branch, so both layouts store them the same way.
            patientDto.PtPinCode = txtPin.Value
            patientDto.PtMobile = txtMobile.Value

            ' A blank nationality falls back to OPC_NATION from the first row of the registration
            ' settings. If that table has no rows, Rows(0) throws and the exception ends the save
            ' through the Catch below.
            If txtNationality.Value <> "" Then
                patientDto.PtNationality = txtNationality.Value
            Else
                ' _registrationBLL is a page-level field used without being created in this
                ' method. The registration settings table is read only when the nationality box is
                ' blank.
                Dim dtopc As DataTable = _registrationBLL.GetPatientRegistrationDetails()
                ' ToString turns a null OPC_NATION cell into "". The nationality is then stored
                ' empty, and the code lookup below runs with an empty name.
                patientDto.PtNationality = dtopc.Rows(0)("OPC_NATION").ToString
            End If

            ' The code lookup runs only when no code was posted, and it uses whatever name was
            ' chosen above. A code already present in the hidden field is kept as it is, even if
            ' the nationality text was edited. If the lookup finds no row, the code stays empty.
            If hidNationality.Value = "" Then
                ' _dt is a page-level field, so this overwrites whatever the page last put in it.
                _dt = _settingsBLL.GetNationality(patientDto.PtNationality, "T", "")
                ' Only the first matching row is used, and any further matches are ignored.
                If _dt.Rows.Count > 0 Then
                    hidNationality.Value = _dt.Rows(0)("Nc_Code").ToString
                End If

            End If

            ' The stored code is the one posted in the hidden field, or the one the lookup found,
            ' or "" when neither supplied a code.
            patientDto.PtNationalityCode = hidNationality.Value


            ' The same box also feeds EmiratesId further down, so one value fills both DTO
            ' properties.
            patientDto.PtCivilCardNo = txtEmiratesID.Value
            patientDto.PtHomePhone = txtHomePhone.Value
            patientDto.PtEmail = txtEmail.Value
            patientDto.PtFax = txtFax.Value

            patientDto.PtServiceNo = txtService.Value
            ' Scheme and source-of-information codes come from hidden fields and are stored as
            ' posted. Their audit checks compare these same hidden fields.
            patientDto.SchemeCode = hidScheme.Value
            patientDto.SourceInfoCode = hidSourceInfo.Value

            ' Index 0 is the placeholder. Nothing is stored instead of its value, and this matters
            ' for the visa type comparison further down.
            If cmbvisastat.SelectedIndex = 0 Then
                patientDto.vt_code = Nothing
            Else
                patientDto.vt_code = cmbvisastat.Value
            End If

            ' The patient type audit check compares this SelectedValue, untrimmed, with the
            ' trimmed PT_CODE.
            patientDto.PatientType = cmbPatientType.SelectedValue

            ' VIP is tested first, so it wins if both radios are somehow checked. Any other state
            ' is stored as "NO".
            If radVIP.Checked Then
                patientDto.ptType = "VI"
            ElseIf radVVIP.Checked Then
                patientDto.ptType = "VV"
            Else
                patientDto.ptType = "NO"
            End If
            ' Occupation and organisation are taken from hidden code fields, not from visible
            ' text, and the audit checks compare these same codes.
            patientDto.OccupationCode = hidOccupation.Value
            ' The stored flag is always "Y" or "N". The retired audit check reads it back from
            ' patientDto, so a stored null compares as "" and is logged as a change to "N".
            patientDto.Ptc_Retired = IIf(chkRetired.Checked, "Y", "N")
            patientDto.Organisation = hidOrganisation.Value
            patientDto.Ptc_Desig = txtDesignation.Value
            patientDto.Ptc_Offphone = txtOffNo.Value
            patientDto.Ptc_Empid = txtEmpID.Value
            ' The employee relation code is stored untrimmed and compared untrimmed in its audit
            ' check.
            patientDto.Srm_Ed_Vc_Relation = hidEmpRelation.Value
            patientDto.PtLanguage = txtLangSpoken.Value
            ' Both the blood group code and its text are stored, but only the code is compared in
            ' the audit checks.
            patientDto.BloodGorupCode = hidBloodGroup.Value
            patientDto.BloodGorup = txtBloodGroup.Value
            patientDto.Ptc_Kincontactno = txtRelativePhone.Value
            patientDto.Ptc_Guardian = txtGuardian.Value
            patientDto.Ptc_Guard_Recode = hidGuardRelation.Value
            patientDto.Ptc_FatherName = txtfathername.Value
            patientDto.Ptc_MotherName = txtmothername.Value
            ' Only an empty box is defaulted to 0. Text such as "12,000" still throws in
            ' Convert.ToInt32.
            If txtPtAnnIncome.Value <> "" Then
                ' Convert.ToInt32 also rejects decimals and values outside the Int32 range.
                ' "1500.50" throws, and the save ends in the Catch.
                patientDto.ptAnnInCome = Convert.ToInt32(txtPtAnnIncome.Value)
            Else
                patientDto.ptAnnInCome = 0
            End If

            ' Religion and marital status codes come from hidden fields and are audited against
            ' RELIGIONCODE and MaritalCode.
            patientDto.PtReligionCode = hidReligion.Value
            patientDto.Ptc_Offempid = txtOffEmpId.Value

            patientDto.MartalStatus = hidMaritalStatus.Value
            patientDto.Ptc_Spouse = txtSpouse.Value
            patientDto.Ptc_Spouseoccode = hidSpOccupation.Value
            patientDto.Ptc_Spousebgcode = hidSpBloodGroup.Value
            ' Both Rh status lists are stored by SelectedValue and later compared, untrimmed, with
            ' the trimmed stored values.
            patientDto.Ptc_Rhstatus = ddlPtRhStatus.SelectedValue
            patientDto.Ptc_Spouserhstatus = ddlSpRhStatus.SelectedValue

            ' Val parses the leading number and never throws. "25" gives 25, "25y" gives 25, and
            ' "" or "abc" gives 0.
            patientDto.Ptn_Marriageage = Val(txtPtAge.Value)
            patientDto.Ptn_Spousemarriageage = Val(txtSpAge.Value)

            ' Education text is stored and compared untrimmed. The next-of-kin name is also stored
            ' untrimmed but compared trimmed.
            patientDto.Ptc_Qualification = txtPtEducation.Value
            patientDto.Ptc_Spousequalifiation = txtSpEducation.Value
            patientDto.NextOfKin = txtRelativeName.Value
            ' With the placeholder selected, Nothing is stored, and the audit check further down
            ' compares that choice as "".
            If cmbRelativeGender.SelectedIndex = 0 Then
                patientDto.ptRelSex = Nothing
            Else
                ' When a real choice is made, the list value is stored, and that same raw value
                ' becomes the logged new value if it differs.
                patientDto.ptRelSex = cmbRelativeGender.SelectedValue
            End If

            ' As with income, only an empty box becomes 0. Any other non-numeric text throws.
            If txtRelativeAge.Value <> "" Then
                ' The relative age is compared as text in the audit checks, so, as with income, an
                ' empty box against a stored 0 is logged.
                patientDto.ptRelAge = Convert.ToInt32(txtRelativeAge.Value)
            Else
                patientDto.ptRelAge = 0
            End If


            ' The relation code comes from a hidden field and is audited against RELATIONCODE.
            patientDto.KinRelation = hidRelation.Value
            patientDto.PrPhone = txtPrPhone.Value
            ' The checkbox is stored as "Y" or "N". The audit check compares the checkbox with the
            ' stored FOREIGNER flag as Booleans rather than as text.
            If chkforeigner.Checked Then
                patientDto.Foreigner = "Y"
            Else
                patientDto.Foreigner = "N"
            End If
            ' The passport and document fields are copied into the DTO whether or not the
            ' foreigner box is checked.
            patientDto.FNationality = txtFNationality.Value
            patientDto.FNationalityCode = hidFNationality.Value
            ' These are the same boxes the CformList checks compare further down, so each passport
            ' value is both stored and audited from one control.
            patientDto.PassportNo = txtPassportNo.Value
            patientDto.DocNo = txtFDocNo.Value
            patientDto.IssuePlace = txtIssuedPlace.Value
            patientDto.EmiratesId = txtEmiratesID.Value

            ' Each date is assigned only when parsing succeeds. A blank or unparsable box leaves
            ' the DTO property at its default, so the stored value depends on how Editpatient
            ' treats that default. dtedit is reused for three fields, but each is read only right
            ' after its own successful parse.
            If _genfun.ConvertToDate(txtExpDate.Value, dtExpiry, "dd/MM/yyyy") = True Then
                patientDto.PassExpiryDate = dtExpiry
            End If
            If _genfun.ConvertToDate(txtIssuedDate.Value, dtedit, "dd/MM/yyyy") = True Then
                patientDto.PassIssueDate = dtedit
            End If
            If _genfun.ConvertToDate(txtDocIssuedDate.Value, dtedit, "dd/MM/yyyy") = True Then
                patientDto.DocIssuedDate = dtedit
            End If
            If _genfun.ConvertToDate(txtDocExpDate.Value, dtedit, "dd/MM/yyyy") = True Then
                patientDto.DocExpiryDate = dtedit
            End If
            ' Remarks and issue details are stored as typed and compared trimmed in the passport
            ' checks.
            patientDto.PassRemarks = txtFRemarks.Value
            patientDto.IssuesDetails = txtIssuedDetails.Value

            ' The log entry is filled in only when the patient row is found. Otherwise an empty
            ' ApplogDto is still passed to Editpatient.
            Dim appLogginDto As New ApplogDto()
            ' The stored row is read after the DTO is built but before anything is saved, so it
            ' holds the values as they were before this edit. _dtPatient is a page-level field, so
            ' this call replaces whatever it held.
            _dtPatient = _registrationBLL.GetPatientById(txtPatientID.Value, "", "", "")
            ' The passport row is loaded for the same ID even when the patient row is missing. Its
            ' checks run under their own test further down.
            dt = _PatientBLL.LoadPassportDetails(txtPatientID.Value)
            ' Every patient column comparison sits inside this test and reads Rows(0). A patient
            ' with no stored row produces no detail entries, and the log entry goes out with none
            ' of its fields set by this method.
            If _dtPatient.Rows.Count > 0 Then
                ' If the stored registration date is null, the current server time is used as the
                ' document date.
                If IsDBNull(_dtPatient.Rows(0)("Ptd_Date")) Then
                    appLogginDto.APD_DOCDATE = DateTime.Now
                Else
                    ' CDate converts the stored cell, so the document date is the patient's stored
                    ' date and not the time of this edit.
                    appLogginDto.APD_DOCDATE = CDate(_dtPatient.Rows(0)("Ptd_Date"))
                End If
                ' These fixed texts mark the entry as a patient edit in the OP module with action
                ' "M".
                appLogginDto.APC_MODULE = "OP"
                appLogginDto.APC_DOCNO = txtPatientID.Value
                appLogginDto.APC_TYPE = "PATIENT EDIT"
                ' Before and after stay empty here, because the old and new values for each column
                ' travel in the detail lists instead.
                appLogginDto.APC_BEFORE = ""
                appLogginDto.APC_ACTION = "M"
                appLogginDto.APC_AFTER = ""
                appLogginDto.PT_NO = txtPatientID.Value
                ' The user code is read from the session twice, as the editing user and as the
                ' creating user, so both fields hold the same value.
                appLogginDto.US_CODE = Session("UserCode")
                appLogginDto.APC_REASON = ""
                appLogginDto.CREATED_US_CODE = Session("UserCode")
                ' The HoCode session value is copied as it is. If the session has no such entry,
                ' Nothing is assigned.
                appLogginDto.apc_mhcode = Session("HoCode")
                ' This is the client address as reported by the helper, not the server's address.
                appLogginDto.APC_MACHINE = _genfun.GetClientIPAddress()
                ' Environment.UserName is the account the server process runs under, not the
                ' person using the browser.
                appLogginDto.APC_OSUSER = System.Environment.UserName
                ' The fixed text marks the entry as coming from the web module.
                appLogginDto.APC_MODULEFROM = "WEBMODULE"

                ' A null stored salutation is skipped entirely, so setting a title for the first
                ' time leaves no detail log entry.
                If IsDBNull(_dtPatient.Rows(0)("SalutationCode")) Then
                Else
                    ' The stored code is trimmed but SelectedValue is not, so the list values must
                    ' match the stored codes without padding.
                    If cmbtitle.SelectedValue <> _dtPatient.Rows(0)("SalutationCode").ToString.Trim Then
                        ' Every change entry below has this shape: column name, old value, new
                        ' value and a description, then the entry is added to a list. EDC_COLUMN
                        ' names the table column, which can differ from the alias read from
                        ' _dtPatient, as here, where SalutationCode is read and SA_CODE is logged.
                        Dim patienteditdetllog As New patienteditdetllog
                        patienteditdetllog.EDC_COLUMN = "SA_CODE"
                        patienteditdetllog.EDC_VALUEOLD = _dtPatient.Rows(0)("SalutationCode").ToString.Trim
                        patienteditdetllog.EDC_VALUENEW = cmbtitle.SelectedValue
                        patienteditdetllog.EDC_COLUMNDESC = "Salutation"
                        patienteditlog.pateditdetlist.Add(patienteditdetllog)
                    End If
                End If
                ' Both sides are trimmed, so whitespace-only edits are not logged. The stored old
                ' value is logged untrimmed here.
                If _dtPatient.Rows(0)("FIRSTNAME").ToString.Trim <> txtFirstName.Value.Trim Then
                    Dim patienteditdetllog As New patienteditdetllog
                    patienteditdetllog.EDC_COLUMN = "FIRSTNAME"
                    patienteditdetllog.EDC_VALUEOLD = _dtPatient.Rows(0)("FIRSTNAME").ToString
                    patienteditdetllog.EDC_VALUENEW = txtFirstName.Value.Trim
                    patienteditdetllog.EDC_COLUMNDESC = "Patient first name"
                    patienteditlog.pateditdetlist.Add(patienteditdetllog)
                End If
                ' The middle and last names use the same trimmed comparison as the first name.
                ' Clearing a stored middle name logs an entry with "" as the new value.
                If _dtPatient.Rows(0)("PtMiddleName").ToString.Trim <> txtMidname.Value.Trim Then
                    Dim patienteditdetllog As New patienteditdetllog
                    patienteditdetllog.EDC_COLUMN = "MIDDLENAME"
                    patienteditdetllog.EDC_VALUEOLD = _dtPatient.Rows(0)("PtMiddleName").ToString
                    patienteditdetllog.EDC_VALUENEW = txtMidname.Value.Trim
                    patienteditdetllog.EDC_COLUMNDESC = "Patient middle name"
                    patienteditlog.pateditdetlist.Add(patienteditdetllog)
                End If
                If _dtPatient.Rows(0)("PtLastName").ToString.Trim <> txtSurname.Value.Trim Then
                    Dim patienteditdetllog As New patienteditdetllog
                    patienteditdetllog.EDC_COLUMN = "LASTNAME"
                    patienteditdetllog.EDC_VALUEOLD = _dtPatient.Rows(0)("PtLastName").ToString
                    patienteditdetllog.EDC_VALUENEW = txtSurname.Value.Trim
                    patienteditdetllog.EDC_COLUMNDESC = "Patient last name"
                    patienteditlog.pateditdetlist.Add(patienteditdetllog)
                End If
                If IsDBNull(_dtPatient.Rows(0)("PTD_DOB")) Then
                Else
                    ' The comparison is on dd/MM/yyyy text, not on dates. A box holding "5/3/2020"
                    ' differs from the stored "05/03/2020" and is logged as a change. A null
                    ' stored DOB is never logged.
                    If txtDOB.Value.Trim <> _genfun.GetDateString(CDate(_dtPatient.Rows(0)("PTD_DOB")), "dd/MM/yyyy") Then
                        Dim patienteditdetllog As New patienteditdetllog
                        patienteditdetllog.EDC_COLUMN = "PTD_DOB"
                        ' The old value goes through the same dd/MM/yyyy formatting as the
                        ' comparison, so both sides of this entry read in one format.
                        patienteditdetllog.EDC_VALUEOLD = _genfun.GetDateString(CDate(_dtPatient.Rows(0)("PTD_DOB")), "dd/MM/yyyy")
                        patienteditdetllog.EDC_VALUENEW = txtDOB.Value.Trim
                        patienteditdetllog.EDC_COLUMNDESC = "Patient DOB"
                        patienteditlog.pateditdetlist.Add(patienteditdetllog)
                    End If
                End If
                ' SelectedValue is compared untrimmed, so the gender values in the list must match
                ' the stored codes exactly.
                If _dtPatient.Rows(0)("PTC_SEX").ToString.Trim <> cmbGender.SelectedValue Then
                    Dim patienteditdetllog As New patienteditdetllog
                    patienteditdetllog.EDC_COLUMN = "PTC_SEX"
                    ' Unlike most checks, this one logs the raw cell as the old value, without
                    ' ToString or Trim, so any spaces in the stored value stay in the log.
                    patienteditdetllog.EDC_VALUEOLD = _dtPatient.Rows(0)("PTC_SEX")
                    patienteditdetllog.EDC_VALUENEW = cmbGender.SelectedValue
                    patienteditdetllog.EDC_COLUMNDESC = "Gender"
                    patienteditlog.pateditdetlist.Add(patienteditdetllog)
                End If
                ' Ages are compared as text. A stored 5 against a box holding "05" counts as a
                ' change.
                If _dtPatient.Rows(0)("PTN_YEARAGE").ToString.Trim <> txtAgeYears.Value.Trim Then
                    Dim patienteditdetllog As New patienteditdetllog
                    patienteditdetllog.EDC_COLUMN = "PTN_YEARAGE"
                    patienteditdetllog.EDC_VALUEOLD = _dtPatient.Rows(0)("PTN_YEARAGE").ToString.Trim
                    patienteditdetllog.EDC_VALUENEW = txtAgeYears.Value.Trim
                    patienteditdetllog.EDC_COLUMNDESC = "Year age"
                    patienteditlog.pateditdetlist.Add(patienteditdetllog)
                End If
                ' Month and day ages use the same text comparison. A stored 0 against a box
                ' holding "0" is unchanged, while "00" is logged.
                If _dtPatient.Rows(0)("PTN_MONTHAGE").ToString.Trim <> txtAgeMonths.Value.Trim Then
                    Dim patienteditdetllog As New patienteditdetllog
                    patienteditdetllog.EDC_COLUMN = "PTN_MONTHAGE"
                    patienteditdetllog.EDC_VALUEOLD = _dtPatient.Rows(0)("PTN_MONTHAGE").ToString.Trim
                    patienteditdetllog.EDC_VALUENEW = txtAgeMonths.Value.Trim
                    patienteditdetllog.EDC_COLUMNDESC = "Month age"
                    patienteditlog.pateditdetlist.Add(patienteditdetllog)
                End If
                If _dtPatient.Rows(0)("PTN_DAYAGE").ToString.Trim <> txtAgeDays.Value.Trim Then
                    Dim patienteditdetllog As New patienteditdetllog
                    patienteditdetllog.EDC_COLUMN = "PTN_DAYAGE"
                    patienteditdetllog.EDC_VALUEOLD = _dtPatient.Rows(0)("PTN_DAYAGE").ToString.Trim
                    patienteditdetllog.EDC_VALUENEW = txtAgeDays.Value.Trim
                    patienteditdetllog.EDC_COLUMNDESC = "Day age"
                    patienteditlog.pateditdetlist.Add(patienteditdetllog)
                End If
                ' The same hidUAE switch as the DTO mapping above. Each column here must be
                ' compared with the same control that feeds it in the DTO.
                If (hidUAE.Value = "U") Then
                    ' txtAddress1 is checked against PTC_LOADD3 because this layout stores
                    ' txtAddress1 in PtAddress3.
                    If _dtPatient.Rows(0)("PTC_LOADD3").ToString.Trim <> txtAddress1.Value.Trim Then
                        Dim patienteditdetllog As New patienteditdetllog
                        patienteditdetllog.EDC_COLUMN = "PTC_LOADD3"
                        patienteditdetllog.EDC_VALUEOLD = _dtPatient.Rows(0)("PTC_LOADD3").ToString.Trim
                        patienteditdetllog.EDC_VALUENEW = txtAddress1.Value.Trim
                        patienteditdetllog.EDC_COLUMNDESC = "Address1"
                        patienteditlog.pateditdetlist.Add(patienteditdetllog)
                    End If
                    ' txtAddress3 feeds PtAddress4 in this layout, so it is checked against
                    ' PTC_LOADD4.
                    If _dtPatient.Rows(0)("PTC_LOADD4").ToString.Trim <> txtAddress3.Value.Trim Then
                        Dim patienteditdetllog As New patienteditdetllog
                        patienteditdetllog.EDC_COLUMN = "PTC_LOADD4"
                        patienteditdetllog.EDC_VALUEOLD = _dtPatient.Rows(0)("PTC_LOADD4").ToString.Trim
                        patienteditdetllog.EDC_VALUENEW = txtAddress3.Value.Trim
                        patienteditdetllog.EDC_COLUMNDESC = "Address2"
                        patienteditlog.pateditdetlist.Add(patienteditdetllog)
                    End If
                    ' The P.O. box fills PtAddress1 in this layout, so its check is against
                    ' PTC_LOADD1.
                    If _dtPatient.Rows(0)("PTC_LOADD1").ToString.Trim <> txtAddress4.Value.Trim Then
                        Dim patienteditdetllog As New patienteditdetllog
                        patienteditdetllog.EDC_COLUMN = "PTC_LOADD1"
                        patienteditdetllog.EDC_VALUEOLD = _dtPatient.Rows(0)("PTC_LOADD1").ToString.Trim
                        patienteditdetllog.EDC_VALUENEW = txtAddress4.Value.Trim
                        patienteditdetllog.EDC_COLUMNDESC = "P.O.Box"
                        patienteditlog.pateditdetlist.Add(patienteditdetllog)
                    End If
                    ' The emirate name is checked against PTC_LOADD2, and its code is checked
                    ' against Ptc_Dtcode next.
                    If _dtPatient.Rows(0)("PTC_LOADD2").ToString.Trim <> txtEmirates.Value.Trim Then
                        Dim patienteditdetllog As New patienteditdetllog
                        patienteditdetllog.EDC_COLUMN = "PTC_LOADD2"
                        patienteditdetllog.EDC_VALUEOLD = _dtPatient.Rows(0)("PTC_LOADD2").ToString.Trim
                        patienteditdetllog.EDC_VALUENEW = txtEmirates.Value.Trim
                        patienteditdetllog.EDC_COLUMNDESC = "Emirates"
                        patienteditlog.pateditdetlist.Add(patienteditdetllog)
                    End If
                    If _dtPatient.Rows(0)("Ptc_Dtcode").ToString.Trim <> hidEmirates.Value.Trim Then
                        Dim patienteditdetllog As New patienteditdetllog
                        patienteditdetllog.EDC_COLUMN = "Ptc_Dtcode"
                        patienteditdetllog.EDC_VALUEOLD = _dtPatient.Rows(0)("Ptc_Dtcode").ToString.Trim
                        patienteditdetllog.EDC_VALUENEW = hidEmirates.Value.Trim
                        patienteditdetllog.EDC_COLUMNDESC = "Emirates Code"
                        patienteditlog.pateditdetlist.Add(patienteditdetllog)
                    End If
                    ' In this layout REGIONCODE holds the city code, so it is compared with
                    ' hidCity and not with hidRegion.
                    If _dtPatient.Rows(0)("REGIONCODE").ToString.Trim <> hidCity.Value.Trim Then
                        Dim patienteditdetllog As New patienteditdetllog
                        patienteditdetllog.EDC_COLUMN = "REGIONCODE"
                        patienteditdetllog.EDC_VALUEOLD = _dtPatient.Rows(0)("REGIONCODE").ToString.Trim
                        patienteditdetllog.EDC_VALUENEW = hidCity.Value.Trim
                        patienteditdetllog.EDC_COLUMNDESC = "City"
                        patienteditlog.pateditdetlist.Add(patienteditdetllog)
                    End If
                    ' The permanent lines follow this layout's mapping: txtPrAdd1 to Ptc_Pradd1,
                    ' txtPrAdd2 to Ptc_Pradd3 and the work place to Ptc_Pradd2.
                    If _dtPatient.Rows(0)("Ptc_Pradd1").ToString.Trim <> txtPrAdd1.Value.Trim Then
                        Dim patienteditdetllog As New patienteditdetllog
                        patienteditdetllog.EDC_COLUMN = "Ptc_Pradd1"
                        patienteditdetllog.EDC_VALUEOLD = _dtPatient.Rows(0)("Ptc_Pradd1").ToString.Trim
                        patienteditdetllog.EDC_VALUENEW = txtPrAdd1.Value.Trim
                        patienteditdetllog.EDC_COLUMNDESC = "Permanent Address1"
                        patienteditlog.pateditdetlist.Add(patienteditdetllog)
                    End If
                    If _dtPatient.Rows(0)("Ptc_Pradd3").ToString.Trim <> txtPrAdd2.Value.Trim Then
                        Dim patienteditdetllog As New patienteditdetllog
                        patienteditdetllog.EDC_COLUMN = "Ptc_Pradd3"
                        patienteditdetllog.EDC_VALUEOLD = _dtPatient.Rows(0)("Ptc_Pradd3").ToString.Trim
                        patienteditdetllog.EDC_VALUENEW = txtPrAdd2.Value.Trim
                        patienteditdetllog.EDC_COLUMNDESC = "Permanent Address2"
                        patienteditlog.pateditdetlist.Add(patienteditdetllog)
                    End If
                    If _dtPatient.Rows(0)("Ptc_Pradd2").ToString.Trim <> txtWorkPlace.Value.Trim Then
                        Dim patienteditdetllog As New patienteditdetllog
                        patienteditdetllog.EDC_COLUMN = "Ptc_Pradd2"
                        patienteditdetllog.EDC_VALUEOLD = _dtPatient.Rows(0)("Ptc_Pradd2").ToString.Trim
                        patienteditdetllog.EDC_VALUENEW = txtWorkPlace.Value.Trim
                        patienteditdetllog.EDC_COLUMNDESC = "Permanent Address2"
                        patienteditlog.pateditdetlist.Add(patienteditdetllog)
                    End If
                    ' ptc_cncode is Nothing when the placeholder country is selected. VB string
                    ' comparison treats Nothing as "", so an empty stored country against the
                    ' placeholder counts as unchanged and is not logged.
                    If _dtPatient.Rows(0)("Ptc_Cncode").ToString.Trim <> patientDto.ptc_cncode Then
                        Dim patienteditdetllog As New patienteditdetllog
                        patienteditdetllog.EDC_COLUMN = "Ptc_Cncode"
                        patienteditdetllog.EDC_VALUEOLD = _dtPatient.Rows(0)("Ptc_Cncode").ToString.Trim
                        patienteditdetllog.EDC_VALUENEW = patientDto.ptc_cncode
                        patienteditdetllog.EDC_COLUMNDESC = "Country(res.)"
                        patienteditlog.pateditdetlist.Add(patienteditdetllog)
                    End If
                Else
                    ' In this layout the four address boxes map one to one onto PTC_LOADD1 through
                    ' PTC_LOADD4.
                    If _dtPatient.Rows(0)("PTC_LOADD1").ToString.Trim <> txtAddress1.Value.Trim Then
                        Dim patienteditdetllog As New patienteditdetllog
                        patienteditdetllog.EDC_COLUMN = "PTC_LOADD1"
                        patienteditdetllog.EDC_VALUEOLD = _dtPatient.Rows(0)("PTC_LOADD1").ToString.Trim
                        patienteditdetllog.EDC_VALUENEW = txtAddress1.Value.Trim
                        patienteditdetllog.EDC_COLUMNDESC = "Address1"
                        patienteditlog.pateditdetlist.Add(patienteditdetllog)
                    End If
                    If _dtPatient.Rows(0)("PTC_LOADD2").ToString.Trim <> txtAddress2.Value.Trim Then
                        Dim patienteditdetllog As New patienteditdetllog
                        patienteditdetllog.EDC_COLUMN = "PTC_LOADD2"
                        patienteditdetllog.EDC_VALUEOLD = _dtPatient.Rows(0)("PTC_LOADD2").ToString.Trim
                        patienteditdetllog.EDC_VALUENEW = txtAddress2.Value.Trim
                        patienteditdetllog.EDC_COLUMNDESC = "Address2"
                        patienteditlog.pateditdetlist.Add(patienteditdetllog)
                    End If
                    If _dtPatient.Rows(0)("PTC_LOADD3").ToString.Trim <> txtAddress3.Value.Trim Then
                        Dim patienteditdetllog As New patienteditdetllog
                        patienteditdetllog.EDC_COLUMN = "PTC_LOADD3"
                        patienteditdetllog.EDC_VALUEOLD = _dtPatient.Rows(0)("PTC_LOADD3").ToString.Trim
                        patienteditdetllog.EDC_VALUENEW = txtAddress3.Value.Trim
                        patienteditdetllog.EDC_COLUMNDESC = "Adrees3"
                        patienteditlog.pateditdetlist.Add(patienteditdetllog)
                    End If
                    If _dtPatient.Rows(0)("PTC_LOADD4").ToString.Trim <> txtAddress4.Value.Trim Then
                        Dim patienteditdetllog As New patienteditdetllog
                        patienteditdetllog.EDC_COLUMN = "PTC_LOADD4"
                        patienteditdetllog.EDC_VALUEOLD = _dtPatient.Rows(0)("PTC_LOADD4").ToString.Trim
                        patienteditdetllog.EDC_VALUENEW = txtAddress4.Value.Trim
                        patienteditdetllog.EDC_COLUMNDESC = "Address4"
                        patienteditlog.pateditdetlist.Add(patienteditdetllog)
                    End If
                    ' Each of the local hierarchy codes is checked on its own, so changing a state
                    ' and its district logs two entries.
                    If _dtPatient.Rows(0)("REGIONCODE").ToString.Trim <> hidRegion.Value.Trim Then
                        Dim patienteditdetllog As New patienteditdetllog
                        patienteditdetllog.EDC_COLUMN = "REGIONCODE"
                        patienteditdetllog.EDC_VALUEOLD = _dtPatient.Rows(0)("REGIONCODE").ToString.Trim
                        patienteditdetllog.EDC_VALUENEW = hidRegion.Value.Trim
                        patienteditdetllog.EDC_COLUMNDESC = "Region Code"
                        patienteditlog.pateditdetlist.Add(patienteditdetllog)
                    End If
                    ' Tk_Code and St_Code are compared only in this layout, which matches the DTO,
                    ' where they are set only in this branch.
                    If _dtPatient.Rows(0)("Tk_Code").ToString.Trim <> hidTaluk.Value.Trim Then
                        Dim patienteditdetllog As New patienteditdetllog
                        patienteditdetllog.EDC_COLUMN = "Tk_Code"
                        patienteditdetllog.EDC_VALUEOLD = _dtPatient.Rows(0)("Tk_Code").ToString.Trim
                        patienteditdetllog.EDC_VALUENEW = hidTaluk.Value.Trim
                        patienteditdetllog.EDC_COLUMNDESC = "Taluk Code"
                        patienteditlog.pateditdetlist.Add(patienteditdetllog)
                    End If
                    If _dtPatient.Rows(0)("Ptc_Dtcode").ToString.Trim <> hidDistrict.Value.Trim Then
                        Dim patienteditdetllog As New patienteditdetllog
                        patienteditdetllog.EDC_COLUMN = "Ptc_Dtcode"
                        patienteditdetllog.EDC_VALUEOLD = _dtPatient.Rows(0)("Ptc_Dtcode").ToString.Trim
                        patienteditdetllog.EDC_VALUENEW = hidDistrict.Value.Trim
                        patienteditdetllog.EDC_COLUMNDESC = "District Code"
                        patienteditlog.pateditdetlist.Add(patienteditdetllog)
                    End If
                    If _dtPatient.Rows(0)("St_Code").ToString.Trim <> hidState.Value.Trim Then
                        Dim patienteditdetllog As New patienteditdetllog
                        patienteditdetllog.EDC_COLUMN = "St_Code"
                        patienteditdetllog.EDC_VALUEOLD = _dtPatient.Rows(0)("St_Code").ToString.Trim
                        patienteditdetllog.EDC_VALUENEW = hidState.Value.Trim
                        patienteditdetllog.EDC_COLUMNDESC = "State Code"
                        patienteditlog.pateditdetlist.Add(patienteditdetllog)
                    End If
                    ' The work place is checked against Ptc_Pradd1 here, because this layout
                    ' stores it in PrAdd1.
                    If _dtPatient.Rows(0)("Ptc_Pradd1").ToString.Trim <> txtWorkPlace.Value.Trim Then
                        Dim patienteditdetllog As New patienteditdetllog
                        patienteditdetllog.EDC_COLUMN = "Ptc_Pradd1"
                        patienteditdetllog.EDC_VALUEOLD = _dtPatient.Rows(0)("Ptc_Pradd1").ToString.Trim
                        patienteditdetllog.EDC_VALUENEW = txtWorkPlace.Value.Trim
                        patienteditdetllog.EDC_COLUMNDESC = "Work Place"
                        patienteditlog.pateditdetlist.Add(patienteditdetllog)
                    End If
                    If _dtPatient.Rows(0)("Ptc_Pradd2").ToString.Trim <> txtPrAdd1.Value.Trim Then
                        Dim patienteditdetllog As New patienteditdetllog
                        patienteditdetllog.EDC_COLUMN = "Ptc_Pradd2"
                        patienteditdetllog.EDC_VALUEOLD = _dtPatient.Rows(0)("Ptc_Pradd2").ToString.Trim
                        patienteditdetllog.EDC_VALUENEW = txtPrAdd1.Value.Trim
                        patienteditdetllog.EDC_COLUMNDESC = "Permanent Address1"
                        patienteditlog.pateditdetlist.Add(patienteditdetllog)
                    End If
                    ' txtPrAdd2 is checked against Ptc_Pradd4, and txtPrAdd3 against Ptc_Pradd3
                    ' next, following the Ptc_PrAdd4 and PrAdd3 mapping above.
                    If _dtPatient.Rows(0)("Ptc_Pradd4").ToString.Trim <> txtPrAdd2.Value.Trim Then
                        Dim patienteditdetllog As New patienteditdetllog
                        patienteditdetllog.EDC_COLUMN = "Ptc_Pradd4"
                        patienteditdetllog.EDC_VALUEOLD = _dtPatient.Rows(0)("Ptc_Pradd4").ToString.Trim
                        patienteditdetllog.EDC_VALUENEW = txtPrAdd2.Value.Trim
                        patienteditdetllog.EDC_COLUMNDESC = "Permanent Address2"
                        patienteditlog.pateditdetlist.Add(patienteditdetllog)
                    End If
                    If _dtPatient.Rows(0)("Ptc_Pradd3").ToString.Trim <> txtPrAdd3.Value.Trim Then
                        Dim patienteditdetllog As New patienteditdetllog
                        patienteditdetllog.EDC_COLUMN = "Ptc_Pradd3"
                        patienteditdetllog.EDC_VALUEOLD = _dtPatient.Rows(0)("Ptc_Pradd3").ToString.Trim
                        patienteditdetllog.EDC_VALUENEW = txtPrAdd3.Value.Trim
                        patienteditdetllog.EDC_COLUMNDESC = "Permanent Address3"
                        patienteditlog.pateditdetlist.Add(patienteditdetllog)
                    End If
                    If _dtPatient.Rows(0)("Ptc_Pradd5").ToString.Trim <> txtPrAdd4.Value.Trim Then
                        Dim patienteditdetllog As New patienteditdetllog
                        patienteditdetllog.EDC_COLUMN = "Ptc_Pradd5"
                        patienteditdetllog.EDC_VALUEOLD = _dtPatient.Rows(0)("Ptc_Pradd5").ToString.Trim
                        patienteditdetllog.EDC_VALUENEW = txtPrAdd4.Value.Trim
                        patienteditdetllog.EDC_COLUMNDESC = "Permanent Address4"
                        patienteditlog.pateditdetlist.Add(patienteditdetllog)
                    End If

                    ' The permanent hierarchy codes are compared with the same hidden fields that
                    ' feed the DTO in this layout.
                    If _dtPatient.Rows(0)("Ptc_Prrgcode").ToString.Trim <> hidPrRegion.Value.Trim Then
                        Dim patienteditdetllog As New patienteditdetllog
                        patienteditdetllog.EDC_COLUMN = "Ptc_Prrgcode"
                        patienteditdetllog.EDC_VALUEOLD = _dtPatient.Rows(0)("Ptc_Prrgcode").ToString.Trim
                        patienteditdetllog.EDC_VALUENEW = hidPrRegion.Value.Trim
                        patienteditdetllog.EDC_COLUMNDESC = "Permanent Region Code"
                        patienteditlog.pateditdetlist.Add(patienteditdetllog)
                    End If
                    If _dtPatient.Rows(0)("Ptc_Prtkcode").ToString.Trim <> hidPrTaluk.Value.Trim Then
                        Dim patienteditdetllog As New patienteditdetllog
                        patienteditdetllog.EDC_COLUMN = "Ptc_Prtkcode"
                        patienteditdetllog.EDC_VALUEOLD = _dtPatient.Rows(0)("Ptc_Prtkcode").ToString.Trim
                        patienteditdetllog.EDC_VALUENEW = hidPrTaluk.Value.Trim
                        patienteditdetllog.EDC_COLUMNDESC = "Permanent Taluk Code"
                        patienteditlog.pateditdetlist.Add(patienteditdetllog)
                    End If

                    If _dtPatient.Rows(0)("Ptc_Prdtcode").ToString.Trim <> hidPrDistrict.Value.Trim Then
                        Dim patienteditdetllog As New patienteditdetllog
                        patienteditdetllog.EDC_COLUMN = "Ptc_Prdtcode"
                        patienteditdetllog.EDC_VALUEOLD = _dtPatient.Rows(0)("Ptc_Prdtcode").ToString.Trim
                        patienteditdetllog.EDC_VALUENEW = hidPrDistrict.Value.Trim
                        patienteditdetllog.EDC_COLUMNDESC = "Permanent District Code"
                        patienteditlog.pateditdetlist.Add(patienteditdetllog)
                    End If
                    If _dtPatient.Rows(0)("Ptc_Prstcode").ToString.Trim <> hidPrState.Value.Trim Then
                        Dim patienteditdetllog As New patienteditdetllog
                        patienteditdetllog.EDC_COLUMN = "Ptc_Prstcode"
                        patienteditdetllog.EDC_VALUEOLD = _dtPatient.Rows(0)("Ptc_Prstcode").ToString.Trim
                        patienteditdetllog.EDC_VALUENEW = hidPrState.Value.Trim
                        patienteditdetllog.EDC_COLUMNDESC = "Permanent State Code"
                        patienteditlog.pateditdetlist.Add(patienteditdetllog)
                    End If
                    ' The stored pin is read through the Prpin alias and logged under the column
                    ' name Ptc_Prpin.
                    If _dtPatient.Rows(0)("Prpin").ToString.Trim <> txtPrPincode.Value.Trim Then
                        Dim patienteditdetllog As New patienteditdetllog
                        patienteditdetllog.EDC_COLUMN = "Ptc_Prpin"
                        patienteditdetllog.EDC_VALUEOLD = _dtPatient.Rows(0)("Prpin").ToString.Trim
                        patienteditdetllog.EDC_VALUENEW = txtPrPincode.Value.Trim
                        patienteditdetllog.EDC_COLUMNDESC = "Permanent Pincode"
                        patienteditlog.pateditdetlist.Add(patienteditdetllog)
                    End If
                End If
                ' The fields from here down are logged in both address layouts.
                If _dtPatient.Rows(0)("PTC_LOPIN").ToString.Trim <> txtPin.Value.Trim Then
                    Dim patienteditdetllog As New patienteditdetllog
                    patienteditdetllog.EDC_COLUMN = "PTC_LOPIN"
                    patienteditdetllog.EDC_VALUEOLD = _dtPatient.Rows(0)("PTC_LOPIN").ToString.Trim
                    patienteditdetllog.EDC_VALUENEW = txtPin.Value.Trim
                    patienteditdetllog.EDC_COLUMNDESC = "Pincode"
                    patienteditlog.pateditdetlist.Add(patienteditdetllog)
                End If
                ' SelectedValue is compared untrimmed here, as with gender, against the trimmed
                ' PT_CODE.
                If _dtPatient.Rows(0)("PT_CODE").ToString.Trim <> cmbPatientType.SelectedValue Then
                    Dim patienteditdetllog As New patienteditdetllog
                    patienteditdetllog.EDC_COLUMN = "PT_CODE"
                    patienteditdetllog.EDC_VALUEOLD = _dtPatient.Rows(0)("PT_CODE").ToString.Trim
                    patienteditdetllog.EDC_VALUENEW = cmbPatientType.SelectedValue
                    patienteditdetllog.EDC_COLUMNDESC = "Patient type"
                    patienteditlog.pateditdetlist.Add(patienteditdetllog)
                End If
                ' Only PTC_CIVILCARDNO is audited for this box, even though the box also feeds
                ' EmiratesId in the DTO.
                If _dtPatient.Rows(0)("PTC_CIVILCARDNO").ToString.Trim <> txtEmiratesID.Value.Trim Then
                    Dim patienteditdetllog As New patienteditdetllog
                    patienteditdetllog.EDC_COLUMN = "PTC_CIVILCARDNO"
                    patienteditdetllog.EDC_VALUEOLD = _dtPatient.Rows(0)("PTC_CIVILCARDNO").ToString.Trim
                    patienteditdetllog.EDC_VALUENEW = txtEmiratesID.Value.Trim
                    patienteditdetllog.EDC_COLUMNDESC = "Emirates ID"
                    patienteditlog.pateditdetlist.Add(patienteditdetllog)
                End If
                ' The comparison uses the typed text, not the value chosen after the fallback
                ' above. A blank box compares as "" even when a default nationality was stored.
                If _dtPatient.Rows(0)("PTC_NATIONALITY").ToString.Trim <> txtNationality.Value.Trim Then
                    Dim patienteditdetllog As New patienteditdetllog
                    patienteditdetllog.EDC_COLUMN = "PTC_NATIONALITY"
                    patienteditdetllog.EDC_VALUEOLD = _dtPatient.Rows(0)("PTC_NATIONALITY").ToString.Trim
                    patienteditdetllog.EDC_VALUENEW = txtNationality.Value.Trim
                    patienteditdetllog.EDC_COLUMNDESC = "Nationality"
                    patienteditlog.pateditdetlist.Add(patienteditdetllog)
                End If
                ' The contact fields from here down are compared trimmed on both sides.
                If _dtPatient.Rows(0)("PTC_EMAIL").ToString.Trim <> txtEmail.Value.Trim Then
                    Dim patienteditdetllog As New patienteditdetllog
                    patienteditdetllog.EDC_COLUMN = "PTC_EMAIL"
                    patienteditdetllog.EDC_VALUEOLD = _dtPatient.Rows(0)("PTC_EMAIL").ToString.Trim
                    patienteditdetllog.EDC_VALUENEW = txtEmail.Value.Trim
                    patienteditdetllog.EDC_COLUMNDESC = "Email Id"
                    patienteditlog.pateditdetlist.Add(patienteditdetllog)
                End If
                If _dtPatient.Rows(0)("PTC_MOBILE").ToString.Trim <> txtMobile.Value.Trim Then
                    Dim patienteditdetllog As New patienteditdetllog
                    patienteditdetllog.EDC_COLUMN = "PTC_MOBILE"
                    patienteditdetllog.EDC_VALUEOLD = _dtPatient.Rows(0)("PTC_MOBILE").ToString.Trim
                    patienteditdetllog.EDC_VALUENEW = txtMobile.Value.Trim
                    patienteditdetllog.EDC_COLUMNDESC = "Mobile no"
                    patienteditlog.pateditdetlist.Add(patienteditdetllog)
                End If

                If _dtPatient.Rows(0)("PTC_LOPHONE").ToString.Trim <> txtHomePhone.Value.Trim Then
                    Dim patienteditdetllog As New patienteditdetllog
                    patienteditdetllog.EDC_COLUMN = "PTC_LOPHONE"
                    patienteditdetllog.EDC_VALUEOLD = _dtPatient.Rows(0)("PTC_LOPHONE").ToString.Trim
                    patienteditdetllog.EDC_VALUENEW = txtHomePhone.Value.Trim
                    patienteditdetllog.EDC_COLUMNDESC = "Home no"
                    patienteditlog.pateditdetlist.Add(patienteditdetllog)
                End If
                ' The stored fax is read through the FAX alias and logged under PTC_FAX.
                If _dtPatient.Rows(0)("FAX").ToString.Trim <> txtFax.Value.Trim Then
                    Dim patienteditdetllog As New patienteditdetllog
                    patienteditdetllog.EDC_COLUMN = "PTC_FAX"
                    patienteditdetllog.EDC_VALUEOLD = _dtPatient.Rows(0)("FAX").ToString.Trim
                    patienteditdetllog.EDC_VALUENEW = txtFax.Value.Trim
                    patienteditdetllog.EDC_COLUMNDESC = "Fax"
                    patienteditlog.pateditdetlist.Add(patienteditdetllog)
                End If
                If _dtPatient.Rows(0)("PTC_LANGUAGE").ToString.Trim <> txtLangSpoken.Value.Trim Then
                    Dim patienteditdetllog As New patienteditdetllog
                    patienteditdetllog.EDC_COLUMN = "PTC_LANGUAGE"
                    patienteditdetllog.EDC_VALUEOLD = _dtPatient.Rows(0)("PTC_LANGUAGE").ToString.Trim
                    patienteditdetllog.EDC_VALUENEW = txtLangSpoken.Value.Trim
                    patienteditdetllog.EDC_COLUMNDESC = "Language known"
                    patienteditlog.pateditdetlist.Add(patienteditdetllog)
                End If
                ' Several checks from here read one alias and log a different column name:
                ' SOURCEINFOCODE as IS_CODE, RELIGIONCODE as RL_CODE, OccupationCode as OC_CODE,
                ' RELATIONCODE as RE_CODE, and so on.
                If _dtPatient.Rows(0)("SOURCEINFOCODE").ToString.Trim <> hidSourceInfo.Value.Trim Then
                    Dim patienteditdetllog As New patienteditdetllog
                    patienteditdetllog.EDC_COLUMN = "IS_CODE"
                    patienteditdetllog.EDC_VALUEOLD = _dtPatient.Rows(0)("SOURCEINFOCODE").ToString.Trim
                    patienteditdetllog.EDC_VALUENEW = hidSourceInfo.Value.Trim
                    patienteditdetllog.EDC_COLUMNDESC = "Source of information code"
                    patienteditlog.pateditdetlist.Add(patienteditdetllog)
                End If
                If _dtPatient.Rows(0)("RELIGIONCODE").ToString.Trim <> hidReligion.Value.Trim Then
                    Dim patienteditdetllog As New patienteditdetllog
                    patienteditdetllog.EDC_COLUMN = "RL_CODE"
                    patienteditdetllog.EDC_VALUEOLD = _dtPatient.Rows(0)("RELIGIONCODE").ToString.Trim
                    patienteditdetllog.EDC_VALUENEW = hidReligion.Value.Trim
                    patienteditdetllog.EDC_COLUMNDESC = "Religion code"
                    patienteditlog.pateditdetlist.Add(patienteditdetllog)
                End If
                If _dtPatient.Rows(0)("OccupationCode").ToString.Trim <> hidOccupation.Value.Trim Then
                    Dim patienteditdetllog As New patienteditdetllog
                    patienteditdetllog.EDC_COLUMN = "OC_CODE"
                    patienteditdetllog.EDC_VALUEOLD = _dtPatient.Rows(0)("OccupationCode").ToString.Trim
                    patienteditdetllog.EDC_VALUENEW = hidOccupation.Value.Trim
                    patienteditdetllog.EDC_COLUMNDESC = "Occupation code"
                    patienteditlog.pateditdetlist.Add(patienteditdetllog)
                End If
                ' The next-of-kin name is logged under the PTC_RELATION column, while the relation
                ' code is logged as RE_CODE in the next check.
                If _dtPatient.Rows(0)("NextOfKin").ToString.Trim <> txtRelativeName.Value.Trim Then
                    Dim patienteditdetllog As New patienteditdetllog
                    patienteditdetllog.EDC_COLUMN = "PTC_RELATION"
                    patienteditdetllog.EDC_VALUEOLD = _dtPatient.Rows(0)("NextOfKin").ToString.Trim
                    patienteditdetllog.EDC_VALUENEW = txtRelativeName.Value.Trim
                    patienteditdetllog.EDC_COLUMNDESC = "Next of kin"
                    patienteditlog.pateditdetlist.Add(patienteditdetllog)
                End If
                If _dtPatient.Rows(0)("RELATIONCODE").ToString.Trim <> hidRelation.Value.Trim Then
                    Dim patienteditdetllog As New patienteditdetllog
                    patienteditdetllog.EDC_COLUMN = "RE_CODE"
                    patienteditdetllog.EDC_VALUEOLD = _dtPatient.Rows(0)("RELATIONCODE").ToString.Trim
                    patienteditdetllog.EDC_VALUENEW = hidRelation.Value.Trim
                    patienteditdetllog.EDC_COLUMNDESC = "Relation code"
                    patienteditlog.pateditdetlist.Add(patienteditdetllog)
                End If
                If _dtPatient.Rows(0)("ORGANISATIONCODE").ToString.Trim <> hidOrganisation.Value.Trim Then
                    Dim patienteditdetllog As New patienteditdetllog
                    patienteditdetllog.EDC_COLUMN = "OR_CODE"
                    patienteditdetllog.EDC_VALUEOLD = _dtPatient.Rows(0)("ORGANISATIONCODE").ToString.Trim
                    patienteditdetllog.EDC_VALUENEW = hidOrganisation.Value.Trim
                    patienteditdetllog.EDC_COLUMNDESC = "Organisation code"
                    patienteditlog.pateditdetlist.Add(patienteditdetllog)
                End If
                If _dtPatient.Rows(0)("MaritalCode").ToString.Trim <> hidMaritalStatus.Value.Trim Then
                    Dim patienteditdetllog As New patienteditdetllog
                    patienteditdetllog.EDC_COLUMN = "MS_CODE"
                    patienteditdetllog.EDC_VALUEOLD = _dtPatient.Rows(0)("MaritalCode").ToString.Trim
                    patienteditdetllog.EDC_VALUENEW = hidMaritalStatus.Value.Trim
                    patienteditdetllog.EDC_COLUMNDESC = "Marital status code"
                    patienteditlog.pateditdetlist.Add(patienteditdetllog)
                End If
                ' Only the blood group code is compared, so a change to the blood group text alone
                ' leaves no entry.
                If _dtPatient.Rows(0)("BLOODGROUPCODE").ToString.Trim <> hidBloodGroup.Value.Trim Then
                    Dim patienteditdetllog As New patienteditdetllog
                    patienteditdetllog.EDC_COLUMN = "PTC_BLOODGROUP"
                    patienteditdetllog.EDC_VALUEOLD = _dtPatient.Rows(0)("BLOODGROUPCODE").ToString.Trim
                    patienteditdetllog.EDC_VALUENEW = hidBloodGroup.Value.Trim
                    patienteditdetllog.EDC_COLUMNDESC = "Blood group code"
                    patienteditlog.pateditdetlist.Add(patienteditdetllog)
                End If
                If _dtPatient.Rows(0)("PRPHONE").ToString.Trim <> txtPrPhone.Value.Trim Then
                    Dim patienteditdetllog As New patienteditdetllog
                    patienteditdetllog.EDC_COLUMN = "PTC_PRPHONE"
                    patienteditdetllog.EDC_VALUEOLD = _dtPatient.Rows(0)("PRPHONE").ToString.Trim
                    patienteditdetllog.EDC_VALUENEW = txtPrPhone.Value.Trim
                    patienteditdetllog.EDC_COLUMNDESC = "Personal phone"
                    patienteditlog.pateditdetlist.Add(patienteditdetllog)
                End If
                If _dtPatient.Rows(0)("PTC_SERVNO").ToString.Trim <> txtService.Value.Trim Then
                    Dim patienteditdetllog As New patienteditdetllog
                    patienteditdetllog.EDC_COLUMN = "PTC_SERVNO"
                    patienteditdetllog.EDC_VALUEOLD = _dtPatient.Rows(0)("PTC_SERVNO").ToString.Trim
                    patienteditdetllog.EDC_VALUENEW = txtService.Value.Trim
                    patienteditdetllog.EDC_COLUMNDESC = "Service no"
                    patienteditlog.pateditdetlist.Add(patienteditdetllog)
                End If
                ' The scheme code check compares the same hidden field that set SchemeCode in the
                ' DTO.
                If _dtPatient.Rows(0)("SC_CODE").ToString.Trim <> hidScheme.Value.Trim Then
                    Dim patienteditdetllog As New patienteditdetllog
                    patienteditdetllog.EDC_COLUMN = "SC_CODE"
                    patienteditdetllog.EDC_VALUEOLD = _dtPatient.Rows(0)("SC_CODE").ToString.Trim
                    patienteditdetllog.EDC_VALUENEW = hidScheme.Value.Trim
                    patienteditdetllog.EDC_COLUMNDESC = "Scheme code"
                    patienteditlog.pateditdetlist.Add(patienteditdetllog)
                End If
                ' vt_code was set to Nothing for the placeholder visa status. As with the country
                ' code, Nothing equals "" in this comparison, so an empty stored code is not
                ' logged as a change.
                If _dtPatient.Rows(0)("VT_CODE").ToString.Trim <> patientDto.vt_code Then
                    Dim patienteditdetllog As New patienteditdetllog
                    patienteditdetllog.EDC_COLUMN = "VT_CODE"
                    patienteditdetllog.EDC_VALUEOLD = _dtPatient.Rows(0)("VT_CODE").ToString.Trim
                    patienteditdetllog.EDC_VALUENEW = patientDto.vt_code
                    patienteditdetllog.EDC_COLUMNDESC = "Visa type code"
                    patienteditlog.pateditdetlist.Add(patienteditdetllog)
                End If
                If _dtPatient.Rows(0)("PTC_MOTHERNAME").ToString.Trim <> txtmothername.Value.Trim Then
                    Dim patienteditdetllog As New patienteditdetllog
                    patienteditdetllog.EDC_COLUMN = "PTC_MOTHERNAME"
                    patienteditdetllog.EDC_VALUEOLD = _dtPatient.Rows(0)("PTC_MOTHERNAME").ToString.Trim
                    patienteditdetllog.EDC_VALUENEW = txtmothername.Value.Trim
                    patienteditdetllog.EDC_COLUMNDESC = "Mother name"
                    patienteditlog.pateditdetlist.Add(patienteditdetllog)
                End If
                If _dtPatient.Rows(0)("PTC_FATHERNAME").ToString.Trim <> txtfathername.Value.Trim Then
                    Dim patienteditdetllog As New patienteditdetllog
                    patienteditdetllog.EDC_COLUMN = "PTC_FATHERNAME"
                    patienteditdetllog.EDC_VALUEOLD = _dtPatient.Rows(0)("PTC_FATHERNAME").ToString.Trim
                    patienteditdetllog.EDC_VALUENEW = txtfathername.Value.Trim
                    patienteditdetllog.EDC_COLUMNDESC = "Father name"
                    patienteditlog.pateditdetlist.Add(patienteditdetllog)
                End If
                ' ptType is always "VI", "VV" or "NO". A stored null or blank compares as "", so
                ' it is logged as a change to "NO" even when no radio was touched.
                If _dtPatient.Rows(0)("PTC_PTTYPE").ToString.Trim <> patientDto.ptType Then
                    Dim patienteditdetllog As New patienteditdetllog
                    patienteditdetllog.EDC_COLUMN = "PTC_PTTYPE"
                    patienteditdetllog.EDC_VALUEOLD = _dtPatient.Rows(0)("PTC_PTTYPE").ToString.Trim
                    patienteditdetllog.EDC_VALUENEW = patientDto.ptType
                    patienteditdetllog.EDC_COLUMNDESC = "Patient class"
                    patienteditlog.pateditdetlist.Add(patienteditdetllog)
                End If
                ' The placeholder is mapped to "" only for the comparison, so an empty stored
                ' value with the placeholder selected logs nothing. The logged new value is always
                ' the raw SelectedValue.
                If _dtPatient.Rows(0)("PTC_RELSEX").ToString.Trim <> IIf(cmbRelativeGender.SelectedIndex = 0, "", cmbRelativeGender.SelectedValue) Then
                    Dim patienteditdetllog As New patienteditdetllog
                    patienteditdetllog.EDC_COLUMN = "PTC_RELSEX"
                    patienteditdetllog.EDC_VALUEOLD = _dtPatient.Rows(0)("PTC_RELSEX").ToString.Trim
                    patienteditdetllog.EDC_VALUENEW = cmbRelativeGender.SelectedValue
                    patienteditdetllog.EDC_COLUMNDESC = "Relative gender"
                    patienteditlog.pateditdetlist.Add(patienteditdetllog)
                End If
                ' The box is compared as typed text. An empty box against a stored 0 is logged,
                ' just as with the annual income.
                If _dtPatient.Rows(0)("PTN_RELAGE").ToString.Trim <> txtRelativeAge.Value.Trim Then
                    Dim patienteditdetllog As New patienteditdetllog
                    patienteditdetllog.EDC_COLUMN = "PTN_RELAGE"
                    patienteditdetllog.EDC_VALUEOLD = _dtPatient.Rows(0)("PTN_RELAGE").ToString.Trim
                    patienteditdetllog.EDC_VALUENEW = txtRelativeAge.Value.Trim
                    patienteditdetllog.EDC_COLUMNDESC = "Relative age"
                    patienteditlog.pateditdetlist.Add(patienteditdetllog)
                End If
                ' The stored number is compared as text. An empty box against a stored 0 counts as
                ' a change, because "0" is not "".
                If _dtPatient.Rows(0)("PTN_ANNINCOME").ToString.Trim <> txtPtAnnIncome.Value.Trim Then
                    Dim patienteditdetllog As New patienteditdetllog
                    patienteditdetllog.EDC_COLUMN = "PTN_ANNINCOME"
                    patienteditdetllog.EDC_VALUEOLD = _dtPatient.Rows(0)("PTN_ANNINCOME").ToString.Trim
                    patienteditdetllog.EDC_VALUENEW = txtPtAnnIncome.Value.Trim
                    patienteditdetllog.EDC_COLUMNDESC = "Annual income"
                    patienteditlog.pateditdetlist.Add(patienteditdetllog)
                End If
                ' hidNationality may have been filled by the lookup above during this same
                ' request. A code found there shows up here as the new value.
                If _dtPatient.Rows(0)("NATIONALCODE").ToString.Trim <> hidNationality.Value.Trim Then
                    Dim patienteditdetllog As New patienteditdetllog
                    patienteditdetllog.EDC_COLUMN = "NC_CODE"
                    patienteditdetllog.EDC_VALUEOLD = _dtPatient.Rows(0)("NATIONALCODE").ToString.Trim
                    patienteditdetllog.EDC_VALUENEW = hidNationality.Value.Trim
                    patienteditdetllog.EDC_COLUMNDESC = "Nationality Code"
                    patienteditlog.pateditdetlist.Add(patienteditdetllog)
                End If
                If _dtPatient.Rows(0)("PtDesignation").ToString.Trim <> txtDesignation.Value.Trim Then
                    Dim patienteditdetllog As New patienteditdetllog
                    patienteditdetllog.EDC_COLUMN = "Ptc_Desig"
                    patienteditdetllog.EDC_VALUEOLD = _dtPatient.Rows(0)("PtDesignation").ToString.Trim
                    patienteditdetllog.EDC_VALUENEW = txtDesignation.Value.Trim
                    patienteditdetllog.EDC_COLUMNDESC = "Designation"
                    patienteditlog.pateditdetlist.Add(patienteditdetllog)
                End If
                ' Ptc_Retired is "Y" or "N", so a stored null compares as "" and logs a change
                ' even when the box was left alone.
                If _dtPatient.Rows(0)("PTC_RETIRED").ToString.Trim <> patientDto.Ptc_Retired Then
                    Dim patienteditdetllog As New patienteditdetllog
                    patienteditdetllog.EDC_COLUMN = "PTC_RETIRED"
                    patienteditdetllog.EDC_VALUEOLD = _dtPatient.Rows(0)("PTC_RETIRED").ToString.Trim
                    patienteditdetllog.EDC_VALUENEW = patientDto.Ptc_Retired
                    patienteditdetllog.EDC_COLUMNDESC = "Retired"
                    patienteditlog.pateditdetlist.Add(patienteditdetllog)
                End If
                ' From here on, the form value is not trimmed while the stored value is. Leading
                ' or trailing spaces typed into these boxes are logged as changes.
                If _dtPatient.Rows(0)("PTC_OFFPHONE").ToString.Trim <> txtOffNo.Value Then
                    Dim patienteditdetllog As New patienteditdetllog
                    patienteditdetllog.EDC_COLUMN = "PTC_OFFPHONE"
                    patienteditdetllog.EDC_VALUEOLD = _dtPatient.Rows(0)("PTC_OFFPHONE").ToString.Trim
                    patienteditdetllog.EDC_VALUENEW = txtOffNo.Value
                    patienteditdetllog.EDC_COLUMNDESC = "Office No"
                    patienteditlog.pateditdetlist.Add(patienteditdetllog)
                End If
                ' The employee, relation and guardian fields keep the untrimmed form value both in
                ' the comparison and as the logged new value.
                If _dtPatient.Rows(0)("EmployeeID").ToString.Trim <> txtEmpID.Value Then
                    Dim patienteditdetllog As New patienteditdetllog
                    patienteditdetllog.EDC_COLUMN = "PTC_EMPID"
                    patienteditdetllog.EDC_VALUEOLD = _dtPatient.Rows(0)("EmployeeID").ToString.Trim
                    patienteditdetllog.EDC_VALUENEW = txtEmpID.Value
                    patienteditdetllog.EDC_COLUMNDESC = "Employee Id Inhouse"
                    patienteditlog.pateditdetlist.Add(patienteditdetllog)
                End If
                If _dtPatient.Rows(0)("SRM_ED_VC_RELATION").ToString.Trim <> hidEmpRelation.Value Then
                    Dim patienteditdetllog As New patienteditdetllog
                    patienteditdetllog.EDC_COLUMN = "SRM_ED_VC_RELATION"
                    patienteditdetllog.EDC_VALUEOLD = _dtPatient.Rows(0)("SRM_ED_VC_RELATION").ToString.Trim
                    patienteditdetllog.EDC_VALUENEW = hidEmpRelation.Value
                    patienteditdetllog.EDC_COLUMNDESC = "Employee relation"
                    patienteditlog.pateditdetlist.Add(patienteditdetllog)
                End If
                If _dtPatient.Rows(0)("PTC_GUARDIAN").ToString.Trim <> txtGuardian.Value Then
                    Dim patienteditdetllog As New patienteditdetllog
                    patienteditdetllog.EDC_COLUMN = "PTC_GUARDIAN"
                    patienteditdetllog.EDC_VALUEOLD = _dtPatient.Rows(0)("PTC_GUARDIAN").ToString.Trim
                    patienteditdetllog.EDC_VALUENEW = txtGuardian.Value
                    patienteditdetllog.EDC_COLUMNDESC = "Guardian"
                    patienteditlog.pateditdetlist.Add(patienteditdetllog)
                End If
                If _dtPatient.Rows(0)("PTC_GUARD_RECODE").ToString.Trim <> hidGuardRelation.Value Then
                    Dim patienteditdetllog As New patienteditdetllog
                    patienteditdetllog.EDC_COLUMN = "PTC_GUARD_RECODE"
                    patienteditdetllog.EDC_VALUEOLD = _dtPatient.Rows(0)("PTC_GUARD_RECODE").ToString.Trim
                    patienteditdetllog.EDC_VALUENEW = hidGuardRelation.Value
                    patienteditdetllog.EDC_COLUMNDESC = "Guardian relation"
                    patienteditlog.pateditdetlist.Add(patienteditdetllog)
                End If
                If _dtPatient.Rows(0)("PTC_KINCONTACTNO").ToString.Trim <> txtRelativePhone.Value Then
                    Dim patienteditdetllog As New patienteditdetllog
                    patienteditdetllog.EDC_COLUMN = "PTC_KINCONTACTNO"
                    patienteditdetllog.EDC_VALUEOLD = _dtPatient.Rows(0)("PTC_KINCONTACTNO").ToString.Trim
                    patienteditdetllog.EDC_VALUENEW = txtRelativePhone.Value
                    patienteditdetllog.EDC_COLUMNDESC = "Relative phone"
                    patienteditlog.pateditdetlist.Add(patienteditdetllog)
                End If
                If _dtPatient.Rows(0)("PTC_SPOUSE").ToString.Trim <> txtSpouse.Value Then
                    Dim patienteditdetllog As New patienteditdetllog
                    patienteditdetllog.EDC_COLUMN = "PTC_SPOUSE"
                    patienteditdetllog.EDC_VALUEOLD = _dtPatient.Rows(0)("PTC_SPOUSE").ToString.Trim
                    patienteditdetllog.EDC_VALUENEW = txtSpouse.Value
                    patienteditdetllog.EDC_COLUMNDESC = "Spouse name"
                    patienteditlog.pateditdetlist.Add(patienteditdetllog)
                End If
                If _dtPatient.Rows(0)("Ptc_Spouseoccode").ToString.Trim <> hidSpOccupation.Value Then
                    Dim patienteditdetllog As New patienteditdetllog
                    patienteditdetllog.EDC_COLUMN = "Ptc_Spouseoccode"
                    patienteditdetllog.EDC_VALUEOLD = _dtPatient.Rows(0)("Ptc_Spouseoccode").ToString.Trim
                    patienteditdetllog.EDC_VALUENEW = hidSpOccupation.Value
                    patienteditdetllog.EDC_COLUMNDESC = "Spouse occupation"
                    patienteditlog.pateditdetlist.Add(patienteditdetllog)
                End If
                If _dtPatient.Rows(0)("Ptc_Spousebgcode").ToString.Trim <> hidSpBloodGroup.Value Then
                    Dim patienteditdetllog As New patienteditdetllog
                    patienteditdetllog.EDC_COLUMN = "Ptc_Spousebgcode"
                    patienteditdetllog.EDC_VALUEOLD = _dtPatient.Rows(0)("Ptc_Spousebgcode").ToString.Trim
                    patienteditdetllog.EDC_VALUENEW = hidSpBloodGroup.Value
                    patienteditdetllog.EDC_COLUMNDESC = "Spouse blood group"
                    patienteditlog.pateditdetlist.Add(patienteditdetllog)
                End If
                ' The Rh lists are compared by raw SelectedValue against the trimmed stored value,
                ' and the raw value is logged as the new value.
                If _dtPatient.Rows(0)("Ptc_Rhstatus").ToString.Trim <> ddlPtRhStatus.SelectedValue Then
                    Dim patienteditdetllog As New patienteditdetllog
                    patienteditdetllog.EDC_COLUMN = "Ptc_Rhstatus"
                    patienteditdetllog.EDC_VALUEOLD = _dtPatient.Rows(0)("Ptc_Rhstatus").ToString.Trim
                    patienteditdetllog.EDC_VALUENEW = ddlPtRhStatus.SelectedValue
                    patienteditdetllog.EDC_COLUMNDESC = "Patient RH Status"
                    patienteditlog.pateditdetlist.Add(patienteditdetllog)
                End If
                If _dtPatient.Rows(0)("Ptc_Spouserhstatus").ToString.Trim <> ddlSpRhStatus.SelectedValue Then
                    Dim patienteditdetllog As New patienteditdetllog
                    patienteditdetllog.EDC_COLUMN = "Ptc_Spouserhstatus"
                    patienteditdetllog.EDC_VALUEOLD = _dtPatient.Rows(0)("Ptc_Spouserhstatus").ToString.Trim
                    patienteditdetllog.EDC_VALUENEW = ddlSpRhStatus.SelectedValue
                    patienteditdetllog.EDC_COLUMNDESC = "Spouse RH Status"
                    patienteditlog.pateditdetlist.Add(patienteditdetllog)
                End If

                ' The raw text is compared here, not the number Val produced. With "25y" typed and
                ' 25 stored, 25 is saved, yet "25" differs from "25y", so an entry is logged with
                ' "25y" as the new value.
                If _dtPatient.Rows(0)("Ptn_Marriageage").ToString.Trim <> txtPtAge.Value Then
                    Dim patienteditdetllog As New patienteditdetllog
                    patienteditdetllog.EDC_COLUMN = "Ptn_Marriageage"
                    patienteditdetllog.EDC_VALUEOLD = _dtPatient.Rows(0)("Ptn_Marriageage").ToString.Trim
                    patienteditdetllog.EDC_VALUENEW = txtPtAge.Value
                    patienteditdetllog.EDC_COLUMNDESC = "Patient age at marriage"
                    patienteditlog.pateditdetlist.Add(patienteditdetllog)
                End If
                If _dtPatient.Rows(0)("Ptn_Spousemarriageage").ToString.Trim <> txtSpAge.Value Then
                    Dim patienteditdetllog As New patienteditdetllog
                    patienteditdetllog.EDC_COLUMN = "Ptn_Spousemarriageage"
                    patienteditdetllog.EDC_VALUEOLD = _dtPatient.Rows(0)("Ptn_Spousemarriageage").ToString.Trim
                    patienteditdetllog.EDC_VALUENEW = txtSpAge.Value
                    patienteditdetllog.EDC_COLUMNDESC = "Spouse age at marriage"
                    patienteditlog.pateditdetlist.Add(patienteditdetllog)
                End If

                If _dtPatient.Rows(0)("Ptc_Qualification").ToString.Trim <> txtPtEducation.Value Then
                    Dim patienteditdetllog As New patienteditdetllog
                    patienteditdetllog.EDC_COLUMN = "Ptc_Qualification"
                    patienteditdetllog.EDC_VALUEOLD = _dtPatient.Rows(0)("Ptc_Qualification").ToString.Trim
                    patienteditdetllog.EDC_VALUENEW = txtPtEducation.Value
                    patienteditdetllog.EDC_COLUMNDESC = "Patient Education"
                    patienteditlog.pateditdetlist.Add(patienteditdetllog)
                End If
                If _dtPatient.Rows(0)("Ptc_Spousequalifiation").ToString.Trim <> txtSpEducation.Value Then
                    Dim patienteditdetllog As New patienteditdetllog
                    patienteditdetllog.EDC_COLUMN = "Ptc_Spousequalifiation"
                    patienteditdetllog.EDC_VALUEOLD = _dtPatient.Rows(0)("Ptc_Spousequalifiation").ToString.Trim
                    patienteditdetllog.EDC_VALUENEW = txtSpEducation.Value
                    patienteditdetllog.EDC_COLUMNDESC = "Spouse Education"
                    patienteditlog.pateditdetlist.Add(patienteditdetllog)
                End If
                ' This is the last text column check. After it, only the foreigner flag is
                ' compared.
                If _dtPatient.Rows(0)("Ptc_Offempid").ToString.Trim <> txtOffEmpId.Value Then
                    Dim patienteditdetllog As New patienteditdetllog
                    patienteditdetllog.EDC_COLUMN = "Ptc_Offempid"
                    patienteditdetllog.EDC_VALUEOLD = _dtPatient.Rows(0)("Ptc_Offempid").ToString.Trim
                    patienteditdetllog.EDC_VALUENEW = txtOffEmpId.Value
                    patienteditdetllog.EDC_COLUMNDESC = "Official Employee Id"
                    patienteditlog.pateditdetlist.Add(patienteditdetllog)
                End If
                ' Only an exact, case-sensitive "Y" counts as foreign. Any other stored value,
                ' including null, reads as not foreign.
                Dim foreigner As Boolean = False
                ' The stored text is not trimmed here, so a stored "Y " with a trailing space
                ' reads as not foreign.
                If _dtPatient.Rows(0)("FOREIGNER").ToString = "Y" Then
                    foreigner = True
                Else
                    foreigner = False
                End If

                ' Both sides are Booleans, so an entry is added only when the checkbox state
                ' differs from the stored flag.
                If foreigner <> chkforeigner.Checked Then
                    Dim patienteditdetllog As New patienteditdetllog
                    patienteditdetllog.EDC_COLUMN = "PTC_FOREIGNER"
                    patienteditdetllog.EDC_VALUEOLD = _dtPatient.Rows(0)("PTC_FOREIGNER").ToString.Trim
                    ' The new value is logged as "Y" or "N", matching what is stored in
                    ' patientDto.Foreigner.
                    patienteditdetllog.EDC_VALUENEW = IIf(chkforeigner.Checked, "Y", "N")
                    patienteditdetllog.EDC_COLUMNDESC = "FOREIGNER"
                    patienteditlog.pateditdetlist.Add(patienteditdetllog)
                End If
            End If


            ' Passport and document changes go into CformList, kept apart from the patient detail
            ' list. They are compared only when LoadPassportDetails returns a row. Entering
            ' passport data for the first time therefore produces no change entries.
            If Not dt Is Nothing Then
                ' Only Rows(0) is read, and any further passport rows are ignored.
                If dt.Rows.Count > 0 Then
                    ' The stored nationality text is compared with the displayed nationality text.
                    If dt.Rows(0)("NATIONALITY").ToString.Trim <> txtFNationality.Value.Trim Then
                        Dim PatientEditDetlLog As New patienteditdetllog
                        PatientEditDetlLog.EDC_COLUMN = "CFC_NATIONALTY"
                        PatientEditDetlLog.EDC_VALUEOLD = dt.Rows(0)("NATIONALITY").ToString.Trim
                        PatientEditDetlLog.EDC_VALUENEW = txtFNationality.Value.Trim
                        PatientEditDetlLog.EDC_COLUMNDESC = "Foreigner Nationality"
                        patienteditlog.CformList.Add(PatientEditDetlLog)
                    End If

                    ' The passport number, issue place, document number, issue details and remarks
                    ' are all compared trimmed on both sides.
                    If dt.Rows(0)("PASSNO").ToString.Trim <> txtPassportNo.Value.Trim Then
                        Dim PatientEditDetlLog As New patienteditdetllog
                        PatientEditDetlLog.EDC_COLUMN = "CFC_PASSPORTNO"
                        PatientEditDetlLog.EDC_VALUEOLD = dt.Rows(0)("PASSNO").ToString.Trim
                        PatientEditDetlLog.EDC_VALUENEW = txtPassportNo.Value.Trim
                        PatientEditDetlLog.EDC_COLUMNDESC = "Foreigner Passport No"
                        patienteditlog.CformList.Add(PatientEditDetlLog)
                    End If
                    If dt.Rows(0)("ISSUEPLACE").ToString.Trim <> txtIssuedPlace.Value.Trim Then
                        Dim PatientEditDetlLog As New patienteditdetllog
                        PatientEditDetlLog.EDC_COLUMN = "CFC_ISSUEPLACE"
                        PatientEditDetlLog.EDC_VALUEOLD = dt.Rows(0)("ISSUEPLACE").ToString.Trim
                        PatientEditDetlLog.EDC_VALUENEW = txtIssuedPlace.Value.Trim
                        PatientEditDetlLog.EDC_COLUMNDESC = "Passport Issued Place"
                        patienteditlog.CformList.Add(PatientEditDetlLog)
                    End If

                    ' Null stored dates are never logged, so filling in a date for the first time
                    ' leaves no entry.
                    If IsDBNull(dt.Rows(0)("ISSUEDDATE")) Then
                    Else
                        ' As with the DOB, the text in the box is compared with the stored date
                        ' formatted as dd/MM/yyyy. A box with a single-digit day or month
                        ' therefore differs from the stored text and is logged.
                        If txtIssuedDate.Value.Trim <> _genfun.GetDateString(CDate(dt.Rows(0)("ISSUEDDATE")), "dd/MM/yyyy") Then
                            Dim PatientEditDetlLog As New patienteditdetllog
                            PatientEditDetlLog.EDC_COLUMN = "CFD_ISSUEDDATE"
                            ' The old value is the date's default ToString text, which uses the
                            ' server culture. The comparison above uses dd/MM/yyyy. The logged old
                            ' and new values may therefore look different even though they were
                            ' compared in one format.
                            PatientEditDetlLog.EDC_VALUEOLD = dt.Rows(0)("ISSUEDDATE").ToString.Trim
                            PatientEditDetlLog.EDC_VALUENEW = txtIssuedDate.Value.Trim
                            PatientEditDetlLog.EDC_COLUMNDESC = "Passport Issued Date"
                            patienteditlog.CformList.Add(PatientEditDetlLog)
                        End If
                    End If

                    ' The passport expiry uses the same null skip and the same dd/MM/yyyy text
                    ' comparison as the issued date.
                    If IsDBNull(dt.Rows(0)("PASSPORTEXPIRY")) Then
                    Else
                        If txtExpDate.Value.Trim <> _genfun.GetDateString(CDate(dt.Rows(0)("PASSPORTEXPIRY")), "dd/MM/yyyy") Then
                            Dim PatientEditDetlLog As New patienteditdetllog
                            PatientEditDetlLog.EDC_COLUMN = "CFD_PASSPORTEXPIRY"
                            PatientEditDetlLog.EDC_VALUEOLD = dt.Rows(0)("PASSPORTEXPIRY").ToString.Trim
                            PatientEditDetlLog.EDC_VALUENEW = txtExpDate.Value.Trim
                            PatientEditDetlLog.EDC_COLUMNDESC = "Passport Expiry Date"
                            patienteditlog.CformList.Add(PatientEditDetlLog)
                        End If
                    End If


                    If dt.Rows(0)("DOCNO").ToString.Trim <> txtFDocNo.Value.Trim Then
                        Dim PatientEditDetlLog As New patienteditdetllog
                        PatientEditDetlLog.EDC_COLUMN = "CFC_DOCNO"
                        PatientEditDetlLog.EDC_VALUEOLD = dt.Rows(0)("DOCNO").ToString.Trim
                        PatientEditDetlLog.EDC_VALUENEW = txtFDocNo.Value.Trim
                        PatientEditDetlLog.EDC_COLUMNDESC = "Doc No"
                        patienteditlog.CformList.Add(PatientEditDetlLog)
                    End If
                    ' DOCISSUE is the stored column behind the issued details box, which feeds
                    ' IssuesDetails in the DTO.
                    If dt.Rows(0)("DOCISSUE").ToString.Trim <> txtIssuedDetails.Value.Trim Then
                        Dim PatientEditDetlLog As New patienteditdetllog
                        PatientEditDetlLog.EDC_COLUMN = "CFC_DOCISSUE"
                        PatientEditDetlLog.EDC_VALUEOLD = dt.Rows(0)("DOCISSUE").ToString.Trim
                        PatientEditDetlLog.EDC_VALUENEW = txtIssuedDetails.Value.Trim
                        PatientEditDetlLog.EDC_COLUMNDESC = "Issued details"
                        patienteditlog.CformList.Add(PatientEditDetlLog)
                    End If

                    ' The document dates use the same null skip and the same dd/MM/yyyy text
                    ' comparison as the passport dates.
                    If IsDBNull(dt.Rows(0)("DOCDATE")) Then
                    Else
                        If txtDocIssuedDate.Value.Trim <> _genfun.GetDateString(CDate(dt.Rows(0)("DOCDATE")), "dd/MM/yyyy") Then
                            Dim PatientEditDetlLog As New patienteditdetllog
                            PatientEditDetlLog.EDC_COLUMN = "CFD_DOCDATE"
                            PatientEditDetlLog.EDC_VALUEOLD = dt.Rows(0)("DOCDATE").ToString.Trim
                            PatientEditDetlLog.EDC_VALUENEW = txtDocIssuedDate.Value.Trim
                            PatientEditDetlLog.EDC_COLUMNDESC = "Document Issued Date"
                            patienteditlog.CformList.Add(PatientEditDetlLog)
                        End If

                    End If

                    If IsDBNull(dt.Rows(0)("DOCEXPIRY")) Then
                    Else
                        If txtDocExpDate.Value.Trim <> _genfun.GetDateString(CDate(dt.Rows(0)("DOCEXPIRY")), "dd/MM/yyyy") Then
                            Dim PatientEditDetlLog As New patienteditdetllog
                            PatientEditDetlLog.EDC_COLUMN = "CFD_DOCEXPIRY"
                            PatientEditDetlLog.EDC_VALUEOLD = dt.Rows(0)("DOCEXPIRY").ToString.Trim
                            PatientEditDetlLog.EDC_VALUENEW = txtDocExpDate.Value.Trim
                            PatientEditDetlLog.EDC_COLUMNDESC = "Document Expiry Date"
                            patienteditlog.CformList.Add(PatientEditDetlLog)
                        End If

                    End If
                    If dt.Rows(0)("REMARKS").ToString.Trim <> txtFRemarks.Value.Trim Then
                        Dim PatientEditDetlLog As New patienteditdetllog
                        PatientEditDetlLog.EDC_COLUMN = "CFC_REMARKS"
                        PatientEditDetlLog.EDC_VALUEOLD = dt.Rows(0)("REMARKS").ToString.Trim
                        PatientEditDetlLog.EDC_VALUENEW = txtFRemarks.Value.Trim
                        PatientEditDetlLog.EDC_COLUMNDESC = "Remarks"
                        patienteditlog.CformList.Add(PatientEditDetlLog)
                    End If


                    ' This entry depends only on the day, not on whether any other passport field
                    ' changed. A save on any day other than the stored edit date adds it, even
                    ' when every other field is unchanged.
                    If IsDBNull(dt.Rows(0)("EDITDATE")) Then
                    Else
                        ' This save sets the edit date to today.
                        If _genfun.GetDateString(Date.Today, "dd/MM/yyyy") <> _genfun.GetDateString(CDate(dt.Rows(0)("EDITDATE")), "dd/MM/yyyy") Then
                            Dim PatientEditDetlLog As New patienteditdetllog
                            PatientEditDetlLog.EDC_COLUMN = "CFD_EDDATE"
                            PatientEditDetlLog.EDC_VALUEOLD = dt.Rows(0)("EDITDATE").ToString.Trim
                            ' The new value is formatted as dd/MM/yyyy, while the old value uses
                            ' the default date text, as with the issued date above.
                            PatientEditDetlLog.EDC_VALUENEW = _genfun.GetDateString(Date.Today, "dd/MM/yyyy")
                            PatientEditDetlLog.EDC_COLUMNDESC = "Document Edit Date"
                            patienteditlog.CformList.Add(PatientEditDetlLog)
                        End If

                    End If
                End If
            End If
            ' Settings are loaded even when no photo is posted, because WebImagePath is also
            ' needed when the photo fields are filled in below.
            Dim hosSettingsDto As New HospitalSettingsDto
            ' The settings are read on every save that passes validation. One object supplies the
            ' FTP settings, the FTP image path and the web image path.
            hosSettingsDto = _settingsBLL.GetHospitalSettings()
            ' An empty hidden path means no new photo was posted on this request, so the FTP
            ' upload is skipped.
            If hidEIDAimgpath.Value <> "" Then
                ' path holds the physical file to upload and filepath the remote folder.
                ' remotePath is passed as an empty string.
                Dim ftpuserName, ftppassword, remotePath, path, filepath As String
                ' The FTP user name and password are read from the settings object and passed
                ' straight to FileUploadEIDA.
                ftpuserName = hosSettingsDto.FtpUserName
                ftppassword = hosSettingsDto.FtpPassword
                remotePath = ""
                ' Photos are uploaded into a PatientPhoto subfolder under the configured FTP image
                ' path. The web URL below mirrors that folder.
                filepath = hosSettingsDto.FtpImagePath + "/PatientPhoto/"
                ' The first two characters of the hidden value are dropped before it is appended
                ' to the physical path of the parent folder. A value shorter than two characters
                ' throws here. The exception is caught at the bottom of the method, so the patient
                ' is not saved.
                path = Server.MapPath("..") + hidEIDAimgpath.Value.Substring(2)
                ' AndAlso short-circuits, so FileUploadEIDA is never called for a path that
                ' resolves outside the parent folder. In that case the photo update and the image
                ' source change are skipped with no message, and the save continues.
                If IsWithinFolder(Server.MapPath(".."), path) AndAlso FileUploadEIDA(ftpuserName, ftppassword, path, remotePath, filepath) = True Then
                    ' The photo update is its own write and runs before Editpatient. If
                    ' Editpatient later returns False or throws, the photo change has already been
                    ' made. The file name comes from ViewState, not from path.
                    If _PatientBLL.UpdatePatientPhoto(txtPatientID.Value, ViewState("SaveFileName"), Session("UserCode")) = True Then
                        ' The image source changes only after both the upload and the database
                        ' photo update report success.
                        imgPhoto.Src = hosSettingsDto.WebImagePath + "/PatientPhoto/" & ViewState("SaveFileName")
                    End If
                End If
            End If

            ' ViewState returns Object, so this is a late-bound comparison. A missing entry and an
            ' empty string both compare equal to Nothing and take the Else branch. The entry is
            ' read from ViewState rather than from this request's upload. So a file name stored on
            ' an earlier postback is still written even when no upload happened on this click.
            If ViewState("SaveFileName") <> Nothing Then
                ' The DTO stores the web image path and the file name separately. The full URL is
                ' assembled the same way as on the image source line above: path +
                ' "/PatientPhoto/" + name.
                patientDto.PTC_PATIENTIMAGEPATH = hosSettingsDto.WebImagePath
                ' Both image fields come from ViewState and the settings, not from the upload
                ' result, so they are set whether or not an upload ran on this click.
                patientDto.PTC_PATIENTIMAGENAME = ViewState("SaveFileName").ToString
            Else
                ' With no stored file name, both image fields are passed as empty strings. What
                ' that does to an existing photo depends on Editpatient.
                patientDto.PTC_PATIENTIMAGEPATH = ""
                patientDto.PTC_PATIENTIMAGENAME = ""

            End If

            ' This one call saves the patient fields, the detail change list, the passport change
            ' list and the application log entry together. Everything built above only reaches the
            ' database here. Any exception thrown earlier means none of it is written.
            If _registrationBLL.Editpatient(patientDto, patienteditlog, appLogginDto) = True Then
                ' With from=PHBill the page is hosted in another dialog, so it calls ShowErrors
                ' and closes #Addpolicyop through window. Otherwise it closes #CallingPageDiv1 in
                ' the parent window.
                If Request("from") = "PHBill" Then
                    _genfun.RunScript(Me, "ShowErrors('Info', 'Patient information saved successfully'); window.$('#Addpolicyop').dialog('close');", True)
                Else
                    ' The dialog closes only after a True result. On False or an exception, the
                    ' page stays open.
                    _genfun.RunScript(Me, "ShowError('Info', 'Patient information saved successfully'); window.parent.$('#CallingPageDiv1').dialog('close');", True)
                End If

            Else
                ' No change entries are discarded here. They were only ever held in memory and
                ' simply go unsaved.
                _genfun.RunScript(Me, "ShowError('Warning', 'Cannot update patient details');", True)
            End If

        Catch exp As Exception
            ' Exceptions are written to the log file and the user is told the save failed. Parse
            ' failures, a missing settings row and a short image path all end up here.
            _genfun.AddToLogFile("Method : " & MethodBase.GetCurrentMethod().Name & " , Exception: " & exp.Message & " Exception Path : " + System.Web.HttpContext.Current.Request.RawUrl,
                                 exp, "", "")
            ' The user sees the same warning as when Editpatient returns False. Only the log file
            ' tells an exception apart from a refused save.
            _genfun.RunScript(Me, "ShowError('Warning', 'Cannot update patient details');", True)
        End Try
    End Sub

    ''' <summary>
    ''' Tells whether filePath resolves to a location inside baseFolder. Both paths go through
    ''' Path.GetFullPath first, so "." and ".." segments are collapsed before the comparison. A
    ''' hidden value such as "/../../x.jpg" therefore resolves outside the site's parent folder and
    ''' returns False. The comparison ignores case, to match how Windows treats file paths.
    ''' </summary>
    Private Function IsWithinFolder(ByVal baseFolder As String, ByVal filePath As String) As Boolean
        ' A single trailing separator is forced onto the root so that the prefix test works on
        ' folder boundaries. With a root of C:\site, the prefix becomes "C:\site\". That means
        ' "C:\site2\a.jpg" does not match, while "C:\site\a.jpg" does. Any trailing slashes
        ' already on baseFolder are trimmed first, so "C:\site\" and "C:\site" give the same root.
        Dim root As String = Path.GetFullPath(baseFolder).TrimEnd(Path.DirectorySeparatorChar, Path.AltDirectorySeparatorChar) & Path.DirectorySeparatorChar
        ' The root ends in a separator, so a filePath equal to the folder itself returns False,
        ' because "C:\site" does not start with "C:\site\". Path.GetFullPath throws on a path it
        ' cannot parse, and that exception reaches the caller's Catch.
        Return Path.GetFullPath(filePath).StartsWith(root, StringComparison.OrdinalIgnoreCase)
    End Function

End Class
