Imports Npgsql

Namespace Cylaza.Mediware.CAS.Domain
    ''' <summary>
    ''' Each method but Editpatient runs a single statement through DataAccess, which opens and
    ''' closes its own connection per call; Editpatient keeps one connection and one transaction
    ''' open for all of its statements.
    ''' </summary>
    Public Class RegistrationBLL

        ''' <summary>The salutations (SaCode, SaAlias, SAC_SEX); all of them for "".</summary>
        Public Function GetSalutationForRegistration(ByVal saCode As String) As DataTable
            ' Passing "" makes @code = '' true for every row, so all salutations come back.
            ' Nothing becomes NULL through DataAccess.Param, so neither test holds and the table
            ' is empty. Unquoted aliases come back in lower case, but DataTable column lookups
            ' ignore case, so callers can still read SaCode.
            Return DataAccess.GetTable("SELECT sa_code AS sacode, sac_alias AS saalias, sac_sex FROM salutation WHERE @code = '' OR sa_code = @code ORDER BY sa_code",
                                       DataAccess.Param("code", saCode))
        End Function

        ''' <summary>The hospital's nationality (Ncc_Nation, Nc_Code) for the one an ID card names.</summary>
        Public Function GetNationalityDetailsForEIDA(ByVal cardNationality As String) As DataTable
            ' Trim runs before the query, so Nothing throws here. Both sides are upper-cased, so a
            ' card value " xyz " matches a row whose nc_code, ncc_nation or ncc_country is XYZ in
            ' any case; a value that matches several rows returns them all.
            Return DataAccess.GetTable("SELECT ncc_nation, nc_code FROM nationality WHERE upper(@name) IN (upper(nc_code), upper(ncc_nation), upper(ncc_country))",
                                       DataAccess.Param("name", cardNationality.Trim))
        End Function

        ''' <summary>The fields a screen requires (MDC_FIELD, Fielddesc).</summary>
        Public Function GetMandatoryFieldList(ByVal screen As String) As DataTable
            ' Matches mdc_screen exactly, with case counting; an unknown screen gives an empty
            ' table, and so does Nothing, which goes in as NULL.
            Return DataAccess.GetTable("SELECT mdc_field, fielddesc FROM mandatory_field WHERE mdc_screen = @screen",
                                       DataAccess.Param("screen", screen))
        End Function

        Public Function Getauthright() As DataTable
            ' There is no WHERE clause, so every row of op_regsettings comes back with these three
            ' columns; an empty settings table gives an empty DataTable.
            Return DataAccess.GetTable("SELECT opc_nationalidformat, opc_mobilenoformat, opc_newregtype FROM op_regsettings")
        End Function

        Public Function GetPatientRegistrationDetails() As DataTable
            ' Reads the same settings table as Getauthright but returns only dob_autocal and
            ' opc_nation, again for every row.
            Return DataAccess.GetTable("SELECT dob_autocal, opc_nation FROM op_regsettings")
        End Function

        ''' <summary>
        ''' The patient's row: its own columns, the description of each code and the names the page
        ''' reads. The page passes "" for the other three arguments.
        ''' </summary>
        Public Function GetPatientById(ByVal ptNo As String, ByVal ptName As String, ByVal mobileNo As String, ByVal civilCardNo As String) As DataTable
            ' The LEFT JOINs keep the patient row when a code has no matching description, and
            ' leave that description DBNull. Several lookup tables are joined more than once under
            ' different aliases because the patient has a separate code column for each use, such
            ' as the local and present addresses. p.* is selected too, so some codes appear twice,
            ' e.g. rg_code and regioncode. An unknown ptNo gives an empty table.
            Return DataAccess.GetTable(
                "SELECT p.*, p.sa_code AS salutationcode, p.ptc_firstname AS firstname, p.ptc_middlename AS ptmiddlename, p.ptc_lastname AS ptlastname, " &
                "p.rg_code AS regioncode, rg.rgc_desc AS region, tk.tkc_desc, dt.dt_desc, st.st_desc, " &
                "prrg.rgc_desc AS prrgc_desc, prtk.tkc_desc AS prtkc_desc, prdt.dt_desc AS prdt_desc, prst.st_desc AS prst_desc, p.ptc_prpin AS prpin, " &
                "p.ptc_fax AS fax, p.nc_code AS nationalcode, si.isc_desc AS sourceofinformation, p.is_code AS sourceinfocode, " &
                "rl.rlc_desc AS religion, p.rl_code AS religioncode, p.oc_code AS occupationcode, oc.occ_desc AS occupation, p.ptc_desig AS ptdesignation, " &
                "p.ptc_empid AS employeeid, er.rec_desc AS emprelation, gr.rec_desc AS guardrelation, " &
                "p.ptc_relation AS nextofkin, kr.rec_desc AS kinrelation, p.re_code AS relationcode, " &
                "org.orc_desc AS organisation, p.or_code AS organisationcode, ms.msc_desc AS marritalstatus, p.ms_code AS maritalcode, " &
                "bg.bgc_desc AS blgroup, p.bg_code AS bloodgroupcode, p.ptc_prphone AS prphone, sc.scc_desc, " &
                "soc.occ_desc AS spouseoccupation, sbg.bgc_desc AS spouseblood, p.ptc_foreigner AS foreigner, p.ptc_patientimagename AS patientphoto " &
                "FROM op_patient p " &
                "LEFT JOIN region rg ON rg.rg_code = p.rg_code LEFT JOIN taluk tk ON tk.tk_code = p.tk_code " &
                "LEFT JOIN district dt ON dt.dt_code = p.ptc_dtcode LEFT JOIN state st ON st.st_code = p.st_code " &
                "LEFT JOIN region prrg ON prrg.rg_code = p.ptc_prrgcode LEFT JOIN taluk prtk ON prtk.tk_code = p.ptc_prtkcode " &
                "LEFT JOIN district prdt ON prdt.dt_code = p.ptc_prdtcode LEFT JOIN state prst ON prst.st_code = p.ptc_prstcode " &
                "LEFT JOIN source_info si ON si.is_code = p.is_code LEFT JOIN religion rl ON rl.rl_code = p.rl_code " &
                "LEFT JOIN occupation oc ON oc.oc_code = p.oc_code LEFT JOIN occupation soc ON soc.oc_code = p.ptc_spouseoccode " &
                "LEFT JOIN relation er ON er.re_code = p.srm_ed_vc_relation LEFT JOIN relation gr ON gr.re_code = p.ptc_guard_recode " &
                "LEFT JOIN relation kr ON kr.re_code = p.re_code LEFT JOIN organisation org ON org.or_code = p.or_code " &
                "LEFT JOIN marital_status ms ON ms.ms_code = p.ms_code LEFT JOIN blood_group bg ON bg.bg_code = p.bg_code " &
                "LEFT JOIN blood_group sbg ON sbg.bg_code = p.ptc_spousebgcode LEFT JOIN scheme sc ON sc.sc_code = p.sc_code " &
                "WHERE p.pt_no = @ptno", DataAccess.Param("ptno", ptNo))
        End Function

        ''' <summary>
        ''' Saves the patient, the passport details of a foreigner, the edit log with both of its
        ''' lists and the application log in one transaction. True when committed; on any error
        ''' nothing is written and it returns False. A date left at its default and a photo name
        ''' left empty are stored as NULL.
        ''' </summary>
        Public Function Editpatient(ByVal patient As PatientDto, ByVal editLog As patienteditlog, ByVal appLog As ApplogDto) As Boolean
            ' Each key is both the column name and the parameter name, and the UPDATE below turns
            ' each key into "key = @key", so adding a column takes one entry here. VB treats
            ' Nothing as equal to "", so an empty or missing photo name becomes Nothing, which
            ' DataAccess.Param stores as NULL.
            Dim columns As New Dictionary(Of String, Object) From {
                {"sa_code", patient.SalutationCode}, {"ptc_firstname", patient.PtFirstName}, {"ptc_middlename", patient.PtMiddleName},
                {"ptc_lastname", patient.PtLastName}, {"ptc_sex", patient.PtGender}, {"ptd_dob", patient.PtDOB},
                {"ptn_yearage", patient.YearAge}, {"ptn_monthage", patient.MonthAge}, {"ptn_dayage", patient.DayAge},
                {"ptc_loadd1", patient.PtAddress1}, {"ptc_loadd2", patient.PtAddress2}, {"ptc_loadd3", patient.PtAddress3},
                {"ptc_loadd4", patient.PtAddress4}, {"rg_code", patient.PtRegionCode}, {"tk_code", patient.Tk_Code},
                {"ptc_dtcode", patient.Ptc_Dtcode}, {"st_code", patient.st_code}, {"ptc_lopin", patient.PtPinCode},
                {"ptc_pradd1", patient.PrAdd1}, {"ptc_pradd2", patient.PrAdd2}, {"ptc_pradd3", patient.PrAdd3},
                {"ptc_pradd4", patient.Ptc_PrAdd4}, {"ptc_pradd5", patient.Ptc_PrAdd5}, {"ptc_prrgcode", patient.Ptc_Prrgcode},
                {"ptc_prtkcode", patient.Ptc_Prtkcode}, {"ptc_prdtcode", patient.Ptc_Prdtcode}, {"ptc_prstcode", patient.Ptc_Prstcode},
                {"ptc_prpin", patient.Ptc_Prpin}, {"ptc_cncode", patient.ptc_cncode}, {"ptc_mobile", patient.PtMobile},
                {"ptc_nationality", patient.PtNationality}, {"nc_code", patient.PtNationalityCode}, {"ptc_civilcardno", patient.PtCivilCardNo},
                {"ptc_lophone", patient.PtHomePhone}, {"ptc_email", patient.PtEmail}, {"ptc_fax", patient.PtFax},
                {"ptc_servno", patient.PtServiceNo}, {"sc_code", patient.SchemeCode}, {"is_code", patient.SourceInfoCode},
                {"vt_code", patient.vt_code}, {"pt_code", patient.PatientType}, {"ptc_pttype", patient.ptType},
                {"oc_code", patient.OccupationCode}, {"ptc_retired", patient.Ptc_Retired}, {"or_code", patient.Organisation},
                {"ptc_desig", patient.Ptc_Desig}, {"ptc_offphone", patient.Ptc_Offphone}, {"ptc_empid", patient.Ptc_Empid},
                {"srm_ed_vc_relation", patient.Srm_Ed_Vc_Relation}, {"ptc_language", patient.PtLanguage}, {"bg_code", patient.BloodGorupCode},
                {"ptc_kincontactno", patient.Ptc_Kincontactno}, {"ptc_guardian", patient.Ptc_Guardian}, {"ptc_guard_recode", patient.Ptc_Guard_Recode},
                {"ptc_fathername", patient.Ptc_FatherName}, {"ptc_mothername", patient.Ptc_MotherName}, {"ptn_annincome", patient.ptAnnInCome},
                {"rl_code", patient.PtReligionCode}, {"ptc_offempid", patient.Ptc_Offempid}, {"ms_code", patient.MartalStatus},
                {"ptc_spouse", patient.Ptc_Spouse}, {"ptc_spouseoccode", patient.Ptc_Spouseoccode}, {"ptc_spousebgcode", patient.Ptc_Spousebgcode},
                {"ptc_rhstatus", patient.Ptc_Rhstatus}, {"ptc_spouserhstatus", patient.Ptc_Spouserhstatus},
                {"ptn_marriageage", patient.Ptn_Marriageage}, {"ptn_spousemarriageage", patient.Ptn_Spousemarriageage},
                {"ptc_qualification", patient.Ptc_Qualification}, {"ptc_spousequalifiation", patient.Ptc_Spousequalifiation},
                {"ptc_relation", patient.NextOfKin}, {"ptc_relsex", patient.ptRelSex}, {"ptn_relage", patient.ptRelAge},
                {"re_code", patient.KinRelation}, {"ptc_prphone", patient.PrPhone}, {"ptc_foreigner", patient.Foreigner},
                {"ptc_patientimagepath", patient.PTC_PATIENTIMAGEPATH},
                {"ptc_patientimagename", If(patient.PTC_PATIENTIMAGENAME = "", Nothing, patient.PTC_PATIENTIMAGENAME)}}
            ' The Try also covers opening the connection, so a database that cannot be reached is
            ' logged and gives False like any failed statement.
            Try
                ' Any exception before Commit leaves these Using blocks with the transaction
                ' uncommitted, and disposing it rolls back, so no partial patient, passport or log
                ' rows survive.
                Using connection As NpgsqlConnection = DataAccess.OpenConnection(), transaction As NpgsqlTransaction = connection.BeginTransaction()
                    ' Helper for every statement below. It creates a new command on the shared
                    ' connection and transaction and adds each dictionary entry through
                    ' DataAccess.Param. ExecuteScalar returns the first column of the first row;
                    ' only the RETURNING insert uses that result, and the others discard it along
                    ' with their row counts.
                    Dim run = Function(sql As String, values As Dictionary(Of String, Object)) As Object
                                  Using command As New NpgsqlCommand(sql, connection, transaction)
                                      For Each value As KeyValuePair(Of String, Object) In values
                                          command.Parameters.Add(DataAccess.Param(value.Key, value.Value))
                                      Next
                                      Return command.ExecuteScalar()
                                  End Using
                              End Function
                    ' pt_no is added last so that it serves the WHERE clause; it also lands in the
                    ' SET list, which writes the key back unchanged.
                    columns.Add("pt_no", patient.PtNo)
                    ' For keys sa_code, ..., pt_no the text becomes "UPDATE op_patient SET sa_code
                    ' = @sa_code, ..., pt_no = @pt_no WHERE pt_no = @pt_no". A pt_no with no row
                    ' updates nothing and raises no error, so the method still writes the logs and
                    ' returns True.
                    run("UPDATE op_patient SET " & String.Join(", ", columns.Keys.Select(Function(c) c & " = @" & c)) & " WHERE pt_no = @pt_no", columns)
                    ' Only an exact upper-case "Y" writes passport details; any other value leaves
                    ' an existing patient_passport row as it was.
                    If patient.Foreigner = "Y" Then
                        ' Keyed on pt_no, the first save of a foreigner inserts the row and later
                        ' saves overwrite every column. Each named parameter is bound once and
                        ' read in both VALUES and SET, and editdate takes the database's now()
                        ' either way.
                        run("INSERT INTO patient_passport (pt_no, nationality, nc_code, passno, issueplace, issueddate, passportexpiry, docno, docissue, docdate, docexpiry, remarks, editdate) " &
                            "VALUES (@pt_no, @nationality, @nc_code, @passno, @issueplace, @issueddate, @passportexpiry, @docno, @docissue, @docdate, @docexpiry, @remarks, now()) " &
                            "ON CONFLICT (pt_no) DO UPDATE SET nationality = @nationality, nc_code = @nc_code, passno = @passno, issueplace = @issueplace, " &
                            "issueddate = @issueddate, passportexpiry = @passportexpiry, docno = @docno, docissue = @docissue, docdate = @docdate, " &
                            "docexpiry = @docexpiry, remarks = @remarks, editdate = now()",
                            New Dictionary(Of String, Object) From {
                                {"pt_no", patient.PtNo}, {"nationality", patient.FNationality}, {"nc_code", patient.FNationalityCode},
                                {"passno", patient.PassportNo}, {"issueplace", patient.IssuePlace}, {"issueddate", patient.PassIssueDate},
                                {"passportexpiry", patient.PassExpiryDate}, {"docno", patient.DocNo}, {"docissue", patient.IssuesDetails},
                                {"docdate", patient.DocIssuedDate}, {"docexpiry", patient.DocExpiryDate}, {"remarks", patient.PassRemarks}})
                    End If
                    ' RETURNING hands the new edl_id back through ExecuteScalar; it is kept as an
                    ' Object and passed unchanged to every detail row, so they all point at this
                    ' header. The user code comes from appLog.US_CODE, not from the patient.
                    Dim editId As Object = run("INSERT INTO patient_edit_log (pt_no, us_code) VALUES (@pt_no, @us_code) RETURNING edl_id",
                                               New Dictionary(Of String, Object) From {{"pt_no", patient.PtNo}, {"us_code", appLog.US_CODE}})
                    ' Tags each list's rows with "P" or "C" in edc_list so that rows from the two
                    ' lists stay distinguishable. An empty list adds no rows, while a list left as
                    ' Nothing throws, which rolls everything back and returns False.
                    For Each list As KeyValuePair(Of String, List(Of patienteditdetllog)) In {New KeyValuePair(Of String, List(Of patienteditdetllog))("P", editLog.pateditdetlist),
                                                                                             New KeyValuePair(Of String, List(Of patienteditdetllog))("C", editLog.CformList)}
                        For Each change As patienteditdetllog In list.Value
                            ' Writes one detail row per changed field, carrying the old value, the
                            ' new value and the field's description.
                            run("INSERT INTO patient_edit_log_detail (edl_id, edc_list, edc_column, edc_valueold, edc_valuenew, edc_columndesc) VALUES (@id, @list, @column, @old, @new, @desc)",
                                New Dictionary(Of String, Object) From {{"id", editId}, {"list", list.Key}, {"column", change.EDC_COLUMN},
                                    {"old", change.EDC_VALUEOLD}, {"new", change.EDC_VALUENEW}, {"desc", change.EDC_COLUMNDESC}})
                        Next
                    Next
                    ' Writes one app_log row per save inside the same transaction; an APD_DOCDATE
                    ' left at Date.MinValue is stored as NULL.
                    run("INSERT INTO app_log (apc_module, apc_docno, apd_docdate, apc_type, apc_before, apc_action, apc_after, pt_no, us_code, apc_reason, " &
                        "created_us_code, apc_mhcode, apc_machine, apc_osuser, apc_modulefrom) VALUES (@module, @docno, @docdate, @type, @before, @action, " &
                        "@after, @pt_no, @us_code, @reason, @created, @mhcode, @machine, @osuser, @modulefrom)",
                        New Dictionary(Of String, Object) From {
                            {"module", appLog.APC_MODULE}, {"docno", appLog.APC_DOCNO}, {"docdate", appLog.APD_DOCDATE}, {"type", appLog.APC_TYPE},
                            {"before", appLog.APC_BEFORE}, {"action", appLog.APC_ACTION}, {"after", appLog.APC_AFTER}, {"pt_no", appLog.PT_NO},
                            {"us_code", appLog.US_CODE}, {"reason", appLog.APC_REASON}, {"created", appLog.CREATED_US_CODE}, {"mhcode", appLog.apc_mhcode},
                            {"machine", appLog.APC_MACHINE}, {"osuser", appLog.APC_OSUSER}, {"modulefrom", appLog.APC_MODULEFROM}})
                    ' Reached only when every statement above has succeeded; nothing is visible to
                    ' other connections until this point.
                    transaction.Commit()
                End Using
                Return True
            Catch ex As Exception
                ' The log entry names the method and keeps the full exception text. If writing the
                ' log file itself fails, that exception leaves this Catch and the caller gets it
                ' instead of False.
                Call New Cylaza.Mediware.CAS.Core.GenFunction().AddToLogFile("Method : Editpatient , Exception: " & ex.Message, ex, "", "")
                ' Returns False for any failure from opening the connection to the commit, with
                ' the transaction rolled back.
                Return False
            End Try
        End Function
    End Class
End Namespace
