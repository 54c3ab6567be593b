' Marks and validates the page's mandatory fields using the dtMandatory table, whose MDC_FIELD
' column lists the required field keys. Reset_Control walks the control tree and gives each
' matching text input or list the Mandatoryinpage class. It also replaces each control's
' data-manname key with that key's Base64 form. Check_Control later walks the same tree, decodes
' those keys and stops at the first visible required field left empty, showing a warning and
' moving the user to that field's tab. Because Check_Control expects the encoded keys,
' Reset_Control must already have processed a control before it is checked.
Imports System.Reflection
Imports System.Web
Imports System.Web.UI
Imports System.Web.UI.HtmlControls
Imports System.Web.UI.WebControls
Imports CylazaFx40.Sysatro.CAS.Core
Imports System.Web.Script.Serialization
Imports CylazaFx40.Sysatro.CAS.Domain
Imports System.Collections.Generic
Imports System.Data
Imports System.Text

Partial Class OP_PatientEditing
    Inherits System.Web.UI.Page

    ''' <summary>
    ''' Registers JavaScript to run when the page reaches the browser. With addScriptTag set, the
    ''' script is wrapped so it runs only once the DOM is ready.
    ''' </summary>
    Private Sub RunScript(ByVal Script As String, Optional ByVal addScriptTag As Boolean = False)
        Try
            If addScriptTag Then
                Script = "$(document).ready(function() {   " & Script & "});"
            End If
            ' ScriptManager ignores a second block registered with the same type and key. The key
            ' is therefore built from the current second plus a random Single from Rnd, so several
            ' scripts registered in one request each get their own key.
            ScriptManager.RegisterClientScriptBlock(Me, Me.GetType(), DateTime.Now.ToString("yyyyMMddHHmmss") & Rnd(100), Script, True)
        Catch ex As Exception
            _genfun.AddToLogFile("Method : " & MethodBase.GetCurrentMethod().Name & " , Exception: " & ex.Message & " Exception Path : " & HttpContext.Current.Request.RawUrl, ex, "", "")
        End Try
    End Sub
    ''' <summary>
    ''' Gives the ASCII Base64 form used for data-manname keys; for example "Email" becomes
    ''' "RW1haWw=". Characters outside ASCII are turned into '?' before encoding.
    ''' </summary>
    Public Function EncodeData(ByVal sData As String) As String
        Dim btData() As Byte = System.Text.Encoding.ASCII.GetBytes(sData)
        Return Convert.ToBase64String(btData)
    End Function
    ''' <summary>
    ''' Recurses through every descendant of control, so passing the page or a form covers all
    ''' nested inputs. Exceptions are logged and not rethrown, so a failure leaves later controls
    ''' unprocessed.
    ''' </summary>
    Private Sub Reset_Control(ByVal control As Control)
        Try
            For Each ctrl As Control In control.Controls
                If TypeOf ctrl Is System.Web.UI.HtmlControls.HtmlInputText Then
                    Dim txtTemp As HtmlInputText = CType(ctrl, HtmlInputText)
                    Dim strId As String = txtTemp.Attributes("data-manname")
                    If Not strId = "" Then
                        ' The field counts as mandatory only if its key matches an MDC_FIELD row
                        ' exactly. Keys with no row are still encoded below but are not styled.
                        If dtMandatory.Select("MDC_FIELD='" + strId + "'").Count > 0 Then
                            ' Attributes.Add sets class to exactly Mandatoryinpage, replacing any
                            ' class the control already had rather than appending to it.
                            txtTemp.Attributes.Add("class", "Mandatoryinpage")
                        End If
                        ' The key is encoded whether or not it is mandatory, so Check_Control can
                        ' decode every key. A second pass over the same control would encode the
                        ' already-encoded value again.
                        Dim btData() As Byte = System.Text.Encoding.ASCII.GetBytes(strId)
                        Dim strBase64 As String = Convert.ToBase64String(btData)
                        txtTemp.Attributes("data-manname") = strBase64
                    End If
                ElseIf TypeOf ctrl Is System.Web.UI.HtmlControls.HtmlSelect Then
                    Dim txtTemp As HtmlSelect = CType(ctrl, HtmlSelect)
                    Dim strId As String = txtTemp.Attributes("data-manname")
                    If Not strId = "" Then
                        If dtMandatory.Select("MDC_FIELD='" + strId + "'").Count > 0 Then
                            txtTemp.Attributes.Add("class", "Mandatoryinpage")
                        End If
                        Dim btData() As Byte = System.Text.Encoding.ASCII.GetBytes(strId)
                        Dim strBase64 As String = Convert.ToBase64String(btData)
                        txtTemp.Attributes("data-manname") = strBase64
                    End If
                ElseIf TypeOf ctrl Is System.Web.UI.WebControls.DropDownList Then
                    Dim txtTemp As DropDownList = CType(ctrl, DropDownList)
                    Dim strId As String = txtTemp.Attributes("data-manname")
                    If Not strId = "" Then
                        If dtMandatory.Select("MDC_FIELD='" + strId + "'").Count > 0 Then
                            txtTemp.Attributes.Add("class", "Mandatoryinpage")
                        End If
                        Dim btData() As Byte = System.Text.Encoding.ASCII.GetBytes(strId)
                        Dim strBase64 As String = Convert.ToBase64String(btData)
                        txtTemp.Attributes("data-manname") = strBase64
                    End If
                End If
            Next
            ' The first loop handles only direct children, and this loop descends into each child,
            ' whatever its type.
            For Each ctrl As Control In control.Controls
                Reset_Control(ctrl)
            Next

        Catch ex As Exception
            _genfun.AddToLogFile("Method : " & MethodBase.GetCurrentMethod().Name & " , Exception: " & ex.Message & " Exception Path : " & HttpContext.Current.Request.RawUrl, ex, "", "")
        End Try
    End Sub
    ''' <summary>
    ''' msg works as a flag passed down the recursion and should start as "True". The first empty
    ''' mandatory field sets it to "False", and every later check requires "True", so at most one
    ''' warning is raised per call. The returned string is the final flag.
    ''' </summary>
    Private Function Check_Control(ByVal control As Control, ByRef msg As String) As String
        Try
            For Each ctrl As Control In control.Controls
                If TypeOf ctrl Is System.Web.UI.HtmlControls.HtmlInputText Then
                    Dim txtTemp As HtmlInputText = CType(ctrl, HtmlInputText)
                    Dim strBase64 As String = txtTemp.Attributes("data-manname")
                    ' When the not-applicable email checkbox is ticked, the email box is skipped
                    ' entirely by jumping to the end of the loop body.
                    If txtTemp.ID = "txtEmail" Then
                        If chkNAEmail.Checked = True Then
                            GoTo NextControll

                        End If
                    End If
                    Dim strId As String
                    ' An input counts as empty only when its value is exactly "". VB's And
                    ' evaluates all four conditions, so the Base64 decoding below is reached only
                    ' when every condition holds.
                    If Not strBase64 = "" And txtTemp.Value = "" And txtTemp.Visible = True And msg = "True" Then
                        Dim btData() As Byte = Convert.FromBase64String(strBase64)
                        strId = Encoding.ASCII.GetString(btData)
                        If Not strId = "" Then
                            If dtMandatory.Select("MDC_FIELD='" + strId + "'").Count > 0 Then
                                Dim drMandatory As DataRow = dtMandatory.Select("MDC_FIELD='" + strId + "'").FirstOrDefault()
                                ' When the request's CallFrom parameter is MRD, the warning goes
                                ' through this page's RunScript and ShowErrors instead of the
                                ' shared helper and ShowError.
                                If Request("CallFrom") = "MRD" Then
                                    RunScript("ShowErrors('Warning','Please enter " & HttpUtility.JavaScriptStringEncode(drMandatory("Fielddesc").ToString) & ".');")
                                Else
                                    _genfun.RunScript(Me, "ShowError('Warning','Please enter " & HttpUtility.JavaScriptStringEncode(drMandatory("Fielddesc").ToString) & ".');", False)
                                End If

                                ' data-tab names the tab holding the field. Storing it in hdntabid
                                ' before Tabsetting runs lets the client switch to that tab so the
                                ' focused field is visible.
                                hdntabid.Value = txtTemp.Attributes("data-tab")
                                txtTemp.Focus()
                                _genfun.RunScript(Me, "Tabsetting();", False)
                                msg = "False"
                            End If
                        End If
                    End If
                ElseIf TypeOf ctrl Is System.Web.UI.HtmlControls.HtmlSelect Then
                    Dim txtTemp As HtmlSelect = CType(ctrl, HtmlSelect)
                    Dim strBase64 As String = txtTemp.Attributes("data-manname")
                    Dim strId As String
                    ' For lists, SelectedIndex 0 means nothing was chosen, so the first option is
                    ' treated as a placeholder. A mandatory list is flagged whenever its first
                    ' entry is selected.
                    If Not strBase64 = "" And txtTemp.SelectedIndex = 0 And txtTemp.Visible = True And msg = "True" Then
                        Dim btData() As Byte = Convert.FromBase64String(strBase64)
                        strId = Encoding.ASCII.GetString(btData)
                        If Not strId = "" Then
                            If dtMandatory.Select("MDC_FIELD='" + strId + "'").Count > 0 Then
                                Dim drMandatory As DataRow = dtMandatory.Select("MDC_FIELD='" + strId + "'").FirstOrDefault()
                                _genfun.RunScript(Me, "ShowError('Warning','Please select " & HttpUtility.JavaScriptStringEncode(drMandatory("Fielddesc").ToString) & ".');", False)
                                hdntabid.Value = txtTemp.Attributes("data-tab")
                                txtTemp.Focus()
                                _genfun.RunScript(Me, "Tabsetting();", False)
                                msg = "False"
                            End If
                        End If
                    End If
                ElseIf TypeOf ctrl Is System.Web.UI.WebControls.DropDownList Then
                    Dim txtTemp As DropDownList = CType(ctrl, DropDownList)
                    Dim strBase64 As String = txtTemp.Attributes("data-manname")
                    Dim strId As String
                    If Not strBase64 = "" And txtTemp.SelectedIndex = 0 And txtTemp.Visible = True And msg = "True" Then
                        Dim btData() As Byte = Convert.FromBase64String(strBase64)
                        strId = Encoding.ASCII.GetString(btData)
                        If Not strId = "" Then
                            If dtMandatory.Select("MDC_FIELD='" + strId + "'").Count > 0 Then
                                Dim drMandatory As DataRow = dtMandatory.Select("MDC_FIELD='" + strId + "'").FirstOrDefault()
                                _genfun.RunScript(Me, "ShowError('Warning','Please select " & HttpUtility.JavaScriptStringEncode(drMandatory("Fielddesc").ToString) & ".');", False)
                                hdntabid.Value = txtTemp.Attributes("data-tab")
                                txtTemp.Focus()
                                _genfun.RunScript(Me, "Tabsetting();", False)
                                msg = "False"
                            End If
                        End If
                    End If
                ElseIf TypeOf ctrl Is System.Web.UI.HtmlControls.HtmlTableRow Then
                    ' Table row IDs are collected in ctrlId, and the row is searched immediately
                    ' so its fields are checked ahead of the sibling controls that follow it.
                    ctrlId.Add(ctrl.ID)
                    Check_Control(ctrl, msg)
                End If
NextControll:
            Next
            ' Recurses into every child so fields at any depth are checked. A "False" set deeper
            ' down reaches this level because msg is passed ByRef.
            For Each ctrl As Control In control.Controls
                Check_Control(ctrl, msg)
            Next
            Return msg
        Catch ex As Exception
            ' On any exception, including a data-manname that is not valid Base64, the error is
            ' logged and the result is Nothing rather than "True" or "False". msg is cleared too, so
            ' a failure inside a nested container is not passed over by the calls above it.
            msg = Nothing
            _genfun.AddToLogFile("Method : " & MethodBase.GetCurrentMethod().Name & " , Exception: " & ex.Message & " Exception Path : " & HttpContext.Current.Request.RawUrl, ex, "", "")
            Return Nothing
        End Try
    End Function
End Class
